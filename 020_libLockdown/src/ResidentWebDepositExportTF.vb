' Writes one semicolon-separated line per active resident to residents.txt in the station's shared
' folder, replacing any existing file. Each line holds the resident ID, the names, birthday,
' gender and race, then the open-bill balance, which is the sum of write amounts minus cleared
' amounts over that resident's open bills.
Imports Newtonsoft.Json

Public Class ResidentWebDepositExportTF


#Region " Constructor "

    Public Sub New()

    End Sub

#End Region

    Sub Export()

        Dim FE As FinancialEntityList

        Dim OurList As New Text.StringBuilder

        FE = New FinancialEntityList

        Dim TL As New TransactionList
        ' Every open bill (uncleared and unvoided) of any user.
        TL.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByUser, 0)

        Dim T As Transaction

        Dim BooMustCheckBalance As Boolean = False

        ' Per-resident filtering is skipped when no open bills exist at all, and every balance is
        ' then written as zero.
        If TL.Count > 0 Then

            BooMustCheckBalance = True

        End If

        FE.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        For Each f As FinancialEntity In FE

            OurList.Append(StripSemiColon(f.ResidentIDString.Trim) & ";")
            OurList.Append(StripSemiColon(f.FirstName.Trim) & ";")
            OurList.Append(StripSemiColon(f.MiddleName.Trim) & ";")
            OurList.Append(StripSemiColon(f.LastName.Trim) & ";")
            OurList.Append(StripSemiColon(f.SurName.Trim) & ";")
            OurList.Append(StripSemiColon(f.Birthday) & ";")
            OurList.Append(StripSemiColon(f.Gender.Trim) & ";")
            OurList.Append(StripSemiColon(f.Race.Trim) & ";")

            'Export Balance
            If BooMustCheckBalance = True Then

                ' The filter restricts the shared bill list to this resident. For example, bills
                ' of 500 written and 200 cleared give a balance of 300.
                TL.ActivateFilter("PrimaryEntityID = " & f.EntityID, "", DataViewRowState.CurrentRows)

                Dim Balance As Int64 = 0

                For Each T In TL

                    Balance += T.WriteAmount - T.ClrAmount

                Next

                ' The balance is the last field and has no trailing semicolon; each line ends with
                ' CR LF.
                OurList.Append(StripSemiColon(MoneyFormat(Balance)))

            Else

                OurList.Append(StripSemiColon(0))

            End If

            OurList.Append(Chr(13) & Chr(10))

        Next


        Dim OutFile As String = System.IO.Path.Combine(Globals.GlobalSettings.StationConfig.SharedFolder, "residents.txt")

        Dim f1 As New System.IO.FileInfo(OutFile)

        If f1.Exists Then f1.Delete()

        Dim txp As New TFFileFromString

        txp.FileName = OutFile

        txp.FileContents = OurList.ToString

        txp.ExportFile()

    End Sub


End Class
