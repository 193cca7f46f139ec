''' <summary>
''' Issues a site license code derived from a stored three-character site identifier, and validates
''' license keys that decode to an expiry month and year. GetSiteLicenseCode creates and stores the
''' identifier on first use, then encodes it. ValidLicense decodes a key with that same identifier,
''' checks that the identifier's first three characters appear interleaved in the decoded text,
''' reads the expiry date and reports the days left. An expired key replaces the stored identifier,
''' so the next site code differs.
''' </summary>
Public Class License

	Private Rnd As System.Random = New Random()

	Public Function GetSiteLicenseCode() As String
		Dim SiteGUID As String = GlobalSettings.SiteOptions.SiteGUID
		' A blank or whitespace-only identifier counts as missing and is replaced with a newly
		' generated one.
		If SiteGUID.Trim.Length < 1 Then
			SiteGUID = GenerateSiteGUID()
			GlobalSettings.SiteOptions.SiteGUID = SiteGUID
		End If

		Dim Enc As EncryptASCII = New EncryptASCII
		Return Enc.EncodeADFGVX(SiteGUID, "JOSHUA", "NAHUM")
	End Function

	Public Function ValidLicense(ByVal Key As String, ByRef DaysRemaining As Integer) As Boolean

		Dim iYear As Integer
		Dim iMonth As Integer
		Dim Exp As Date
		Dim s As String
		Dim sGUIDPrefix As String
		Dim bRet As Boolean = False

		Dim Enc As EncryptASCII = New EncryptASCII

		Try
			s = Enc.DecodeADFGVX(Key, GlobalSettings.SiteOptions.SiteGUID & "AMOS", "HAGGAI").Trim
			If s.Length < 5 Then Throw New Exception("Invalid License Format")

			' The decoded characters at positions 0, 2 and 4 must equal the identifier's first
			' three characters, ignoring case.
			sGUIDPrefix = s.Substring(0, 1) & s.Substring(2, 1) & s.Substring(4, 1)
			If sGUIDPrefix.ToUpper <> GlobalSettings.SiteOptions.SiteGUID.ToUpper.Substring(0, 3) Then
				Throw New Exception("Invalid License Format")
			End If

			' Letters map to numbers by subtracting 65, so "A" is 0 and "M" is 12. For
			' ten-character keys, position 1 is the year offset from 2000 and position 3 is the
			' month.
			If Key.Length = 10 Then
				iYear = Asc(s.Substring(1, 1)) - 65
				iMonth = Asc(s.Substring(3, 1)) - 65

				If iYear + 2000 > Date.Today.Year + 2 Or iYear + 2000 < Date.Today.Year Then
					Throw New Exception("Invalid License Format")
				End If

				If iMonth < 1 Or iMonth > 12 Then Throw New Exception("Invalid License Format")

				If iYear < 10 Then
					Exp = (iMonth.ToString & "/" & "1" & "/" & "200" & iYear.ToString)
				Else
					Exp = (iMonth.ToString & "/" & "1" & "/" & "20" & iYear.ToString)
				End If
			Else
				' For other key lengths, the year is built from positions 1, 5, 6 and 7 weighted
				' 1000, 100, 10 and 1. Example: "C", "A", "C", "E" gives 2000 + 0 + 20 + 4 = 2024.
				Dim iDecade As Integer = Asc(s.Substring(1, 1)) - 65
				Dim iOnes As Integer = Asc(s.Substring(5, 1)) - 65
				Dim iTens As Integer = Asc(s.Substring(6, 1)) - 65
				Dim iHundreds As Integer = Asc(s.Substring(7, 1)) - 65

				iYear = (iDecade * 1000) + (iOnes * 100) + (iTens * 10) + iHundreds
				iMonth = Asc(s.Substring(3, 1)) - 65
				' The year must fall between the current year and two years ahead.
				If iYear < Date.Today.Year OrElse iYear > Date.Today.Year + 2 Then
					Throw New Exception("Invalid License Format")
				End If

				If iMonth < 1 Or iMonth > 12 Then Throw New Exception("Invalid License Format")

				Exp = New Date(iYear, iMonth, 1)
			End If

			' Exp is the first day of the expiry month, and the key is valid only on days before
			' it.
			If Date.Today < Exp Then
				bRet = True
				DaysRemaining = DateDiff(DateInterval.Day, Date.Today, Exp)
			Else
				bRet = False
				DaysRemaining = 0
				' An expired key causes a new identifier to be generated and stored.
				Dim li As License = New License
				GlobalSettings.SiteOptions.SiteGUID = li.GenerateSiteGUID
			End If
		Catch e As Exception
			bRet = False

		End Try


		Return bRet

	End Function

	''' <summary>
	''' Draws 0–35: values 0–9 become "0"–"9" and values 10–35 become "A"–"Z".
	''' </summary>
	Private Function RandomAlphaNumeric() As String
		Dim i As Integer = Rnd.Next(0, 36)
		If i < 10 Then
			i = i + Asc("0")
		Else
			i = i + Asc("A") - 10

		End If

		Return Chr(i).ToString

	End Function

	''' <summary>
	''' s starts as Nothing, which VB concatenation treats as empty, so the result is exactly three
	''' characters, which is the length ValidLicense compares.
	''' </summary>
	Private Function GenerateSiteGUID() As String
		Dim s As String
		For i As Integer = 0 To 2
			s = s & RandomAlphaNumeric()
		Next

		Return s
	End Function

End Class
