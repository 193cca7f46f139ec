''' <summary>
''' Collects resident and amount pairs from lines of the form "ResidentID;Amount_in_cents" into
''' ResidentList, which a caller reads once the import has finished. BeforeImport caches the active
''' residents; ProcessImportLine resolves each line against that cache first and falls back to a
''' database search, throwing an exception with a readable message when a line is malformed or the
''' resident cannot be identified. Nothing is written to the database here.
''' </summary>
Public Class GroupReceiptImport
    Inherits TFFileFromString
    Private _ActiveResidents As New FinancialEntityList
    Public Structure ResidentStruct
        Public Property Resident As FinancialEntity
        Public Property Amount As Integer
    End Structure
    Private Structure ImportLine
        Dim ResidentID As String
        Dim Amount As Integer
    End Structure
    Private Enum ImportLineFormat
        ResidentID
        Amount
    End Enum

    ''' <summary>
    ''' Filled in line order; created once in the constructor and never cleared, so reusing an
    ''' instance for a second import appends to the first one's entries.
    ''' </summary>
    Public Property ResidentList As List(Of ResidentStruct)
    Public ReadOnly Property LineFormat As String = "This line was incorrectly formatted. Correct formatting should be: ResidentID;Amount_in_cents"
    Public ReadOnly Property ResidentNotFound As String = "Could not find the resident with Resident Id = "

    Private Function ParseLine(ByVal [Line] As String) As ImportLine
        Dim i As New ImportLine
        Dim sp = Line.Split(";"c)
        ' Exactly two fields are expected: one field makes sp(1) throw and three or more throw
        ' here, and ProcessImportLine turns both into the LineFormat message; Integer.Parse
        ' accepts a sign but no decimals, so "12;-150" works and "12;1.50" fails.
        If sp.Length < 3 Then
            i.ResidentID = sp(0)
            i.Amount = Integer.Parse(sp(1)) 'As Amount may be negative value
        Else
            Throw New Exception
        End If
        Return i
    End Function

    Protected Overrides Function ProcessImportLine([Line] As String, LineNumber As Integer) As String
        Dim aFER As FinancialEntity
        Dim aIL As New ImportLine
        Try
            aIL = ParseLine([Line])
        Catch ex As Exception
            Throw New Exception(LineFormat)
        End Try

        ' A hit in the cached active residents avoids a query.
        aFER = _ActiveResidents.Find(FinancialEntityList.FindEnum.ByResidentIDString, aIL.ResidentID)

        If aFER Is Nothing Then
            'get the resident by the residentidstring
            Dim fel As New FinancialEntityList
            ' The fallback search can find residents outside the cached active group, but it must
            ' return exactly one; zero or several matches both throw the not-found message.
            fel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, aIL.ResidentID)
            If fel.Count = 1 Then
                aFER = fel(0)
            Else
                Throw New Exception(ResidentNotFound & aIL.ResidentID & ".")
            End If
        End If
        Dim res As New ResidentStruct
        res.Resident = aFER
        res.Amount = aIL.Amount

        ResidentList.Add(res)
        Return Nothing
    End Function

    Public Sub New()
        ResidentList = New List(Of ResidentStruct)
    End Sub

    Protected Overrides Function BeforeImport() As String

        _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

        Return Nothing
    End Function

End Class
