''' <summary>
''' Holds one inmate booking record read from a DataRow, with a shared string per property naming
''' its column. The row constructor reads each named column with CStr, or CDate for BookingDate.
''' When a column holds DBNull, BookingID and InmateID become Nothing, BookingDate becomes 1/1/1900,
''' and every other property becomes an empty string. A column missing from the row makes the
''' indexer throw. GetValueField matches a column name against those shared strings and returns the
''' property's value, or Nothing for an unknown name. BookingDate is returned through ToString, so a
''' null date comes back as the 1900 date text.
''' </summary>
Public Class ODISGetInmateResult
    Public Shared sBookingID As String = "BookingID"
    Public Shared sInmateID As String = "InmateID"
    Public Shared sBookingNumber As String = "BookingNumber"
    Public Shared sBookingDate As String = "BookingDate"
    Public Shared sLName As String = "LName"
    Public Shared sFName As String = "Fname"
    Public Shared sMName As String = "MName"
    Public Shared sSex As String = "Sex"
    Public Shared sRace As String = "Race"
    Public Shared sHGT As String = "HGT"
    Public Shared sWGT As String = "WGT"
    Public Shared sCTZ As String = "CTZ"
    Public Shared sCellNum As String = "CellNum"
    Public Shared sSSN As String = "SSN"
    Public Shared sDOB As String = "DOB"
    Public Shared sClassification As String = "Classification"
    Public Shared sPinNumber As String = "PinNumber"

    Public Property BookingID As String
    Public Property InmateID As String
    Public Property BookingNumber As String
    Public Property BookingDate As Date
    Public Property LName As String
    Public Property FName As String
    Public Property MName As String
    Public Property Sex As String
    Public Property Race As String
    Public Property HGT As String
    Public Property WGT As String
    Public Property CTZ As String
    Public Property CellNum As String
    Public Property SSN As String
    Public Property DOB As String
    Public Property Classification As String
    Public Property PinNumber As String

    Public Sub New()

    End Sub

    Public Function GetValueField(ByVal field As String) As String
        Select Case field
            Case sBookingID : Return BookingID
            Case sInmateID : Return InmateID
            Case sBookingNumber : Return BookingNumber
            Case sBookingDate : Return BookingDate.ToString
            Case sLName : Return LName
            Case sFName : Return FName
            Case sMName : Return MName
            Case sSex : Return Sex
            Case sRace : Return Race
            Case sHGT : Return HGT
            Case sWGT : Return WGT
            Case sCTZ : Return CTZ
            Case sCellNum : Return CellNum
            Case sSSN : Return SSN
            Case sDOB : Return DOB
            Case sClassification : Return Classification
            Case sPinNumber : Return PinNumber
        End Select
        Return Nothing
    End Function

    Public Sub New(row As DataRow)
        'BookingID
        If Not IsDBNull(row(sBookingID)) Then
            BookingID = CStr(row(sBookingID))
        Else
            BookingID = Nothing
        End If

        'InmateID
        If Not IsDBNull(row(sInmateID)) Then
            InmateID = CStr(row(sInmateID))
        Else
            InmateID = Nothing
        End If

        'BookingNumber
        If Not IsDBNull(row(sBookingNumber)) Then
            BookingNumber = CStr(row(sBookingNumber))
        Else
            BookingNumber = String.Empty
        End If

        'BookingDate
        If Not IsDBNull(row(sBookingDate)) Then
            BookingDate = CDate(row(sBookingDate))
        Else
            BookingDate = #1/1/1900#
        End If

        'LName
        If Not IsDBNull(row(sLName)) Then
            LName = CStr(row(sLName))
        Else
            LName = String.Empty
        End If

        'FName
        If Not IsDBNull(row(sFName)) Then
            FName = CStr(row(sFName))
        Else
            FName = String.Empty
        End If

        'MName
        If Not IsDBNull(row(sMName)) Then
            MName = CStr(row(sMName))
        Else
            MName = String.Empty
        End If

        'Sex
        If Not IsDBNull(row(sSex)) Then
            Sex = CStr(row(sSex))
        Else
            Sex = String.Empty
        End If

        'Race
        If Not IsDBNull(row(sRace)) Then
            Race = CStr(row(sRace))
        Else
            Race = String.Empty
        End If

        'Height
        If Not IsDBNull(row(sHGT)) Then
            HGT = CStr(row(sHGT))
        Else
            HGT = String.Empty
        End If

        'Weight
        If Not IsDBNull(row(sWGT)) Then
            WGT = CStr(row(sWGT))
        Else
            WGT = String.Empty
        End If

        'CTZ
        If Not IsDBNull(row(sCTZ)) Then
            CTZ = CStr(row(sCTZ))
        Else
            CTZ = String.Empty
        End If

        'CellNum
        If Not IsDBNull(row(sCellNum)) Then
            CellNum = CStr(row(sCellNum))
        Else
            CellNum = String.Empty
        End If

        'SSN
        If Not IsDBNull(row(sSSN)) Then
            SSN = CStr(row(sSSN))
        Else
            SSN = String.Empty
        End If

        'DOB
        If Not IsDBNull(row(sDOB)) Then
            DOB = CStr(row(sDOB))
        Else
            DOB = String.Empty
        End If

        'Classification
        If Not IsDBNull(row(sClassification)) Then
            Classification = CStr(row(sClassification))
        Else
            Classification = String.Empty
        End If

        'PinNumber
        If Not IsDBNull(row(sPinNumber)) Then
            PinNumber = CStr(row(sPinNumber))
        Else
            PinNumber = String.Empty
        End If

    End Sub
End Class
