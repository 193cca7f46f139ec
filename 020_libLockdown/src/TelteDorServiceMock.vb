''' <summary>
''' Test double for the resident-roster service that returns a fixed set of four active residents.
''' It drives its failure cases from the argument values. A Username, Password or SiteCode equal to
''' "fail" in any letter case gives an invalid response with no inmates, one InValidToken error code
''' and one message. An EndPoint of "fail" throws instead of returning a response. A Nothing
''' argument makes its ToLower call throw a NullReferenceException.
''' </summary>
Public Class TelteDorServiceMock
    Implements ITelteDorService

    Public Function GetActiveResidents(Username As String, Password As String, SiteCode As String, EndPoint As String) As TelteDorProxy.TelteDorGetInmatesResponse Implements ITelteDorService.GetActiveResidents
        Dim Result As New TelteDorProxy.TelteDorGetInmatesResponse
        Dim Response As New TelteDorProxy.WSResponse
        Dim InmateOne As New TelteDorProxy.WSInmate
        Dim InmateTwo As New TelteDorProxy.WSInmate
        Dim InmateThree As New TelteDorProxy.WSInmate
        Dim InmateFour As New TelteDorProxy.WSInmate
        ' An upper bound of 3 gives four slots, one per fixed resident.
        Dim Inmates(3) As TelteDorProxy.WSInmate
        Dim NoInmates() As TelteDorProxy.WSInmate = Nothing
        ' Single-element arrays, so several failing credentials overwrite the same slot and the
        ' response still carries exactly one code and one message.
        Dim ErrorCodes(0) As TelteDorProxy.WSErrorCode
        Dim Messages(0) As String
        Dim HasError As Boolean = False

        If Username.ToLower() = "fail" Then
            ErrorCodes(0) = TelteDorProxy.WSErrorCode.InValidToken
            Messages(0) = "Invalid site code"
            HasError = True
        End If
        If Password.ToLower() = "fail" Then
            ErrorCodes(0) = TelteDorProxy.WSErrorCode.InValidToken
            Messages(0) = "Invalid site code"
            HasError = True
        End If
        If SiteCode.ToLower() = "fail" Then
            ErrorCodes(0) = TelteDorProxy.WSErrorCode.InValidToken
            Messages(0) = "Invalid site code"
            HasError = True
        End If
        ' Checked after the credentials but independent of them, so a failing end point throws
        ' even when a credential also failed.
        If EndPoint.ToLower() = "fail" Then
            Throw New Exception("TelteDor Mock: Invalid end point")
        End If

        ' Each resident's fields follow its account number, for example AccountId 2 has BookingId
        ' 2, Zip 22222, PIN 234567 and Balance 20; balances are ten times the ID.
        If Not HasError Then
            With InmateOne
                .AccountId = 1
                .BookingId = 1
                .FirstName = "FNAcctOne"
                .MiddleName = "MNAcctOne"
                .LastName = "LNAcctOne"
                .Address1 = "123 First St"
                .City = "JonesboroOne"
                .State = "AR"
                .SSN = "112345678"
                .Zip = "11111"
                .Race = "W"
                .Gender = "M"
                .PIN = "123456"
                .Location = "Location-1-1"
                .IsActive = True
                ' VB date literals are month/day/year, so this is January 1, 2001.
                .DOB = #1/1/2001#
                .DateArrived = CDate("#1/1/2016#")
                .Balance = 10D
                .Phone = String.Empty
            End With
            With InmateTwo
                .AccountId = 2
                .BookingId = 2
                .FirstName = "FNAcctTwo"
                .MiddleName = "MNAcctTwo"
                .LastName = "LNAcctTwo"
                .Address1 = "123 Second St"
                .City = "JonesboroTwo"
                .State = "AR"
                .SSN = "212345678"
                .Zip = "22222"
                .Race = "W"
                .Gender = "M"
                .PIN = "234567"
                .Location = "Location-2-2"
                .IsActive = True
                .DOB = #2/2/2001#
                .DateArrived = CDate("#2/2/2016#")
                .Balance = 20D
                .Phone = String.Empty
            End With
            With InmateThree
                .AccountId = 3
                .BookingId = 3
                .FirstName = "FNAcctThree"
                .MiddleName = "MNAcctThree"
                .LastName = "LNAcctThree"
                .Address1 = "123 Third St"
                .City = "JonesboroThree"
                .State = "AR"
                .SSN = "312345678"
                .Zip = "33333"
                .Race = "W"
                .Gender = "M"
                .PIN = "345678"
                .Location = "Location-3-3"
                .IsActive = True
                .DOB = #3/3/2001#
                .DateArrived = CDate("#3/3/2016#")
                .Balance = 30D
                .Phone = String.Empty
            End With
            With InmateFour
                .AccountId = 4
                .BookingId = 4
                .FirstName = "FNAcctFour"
                .MiddleName = "MNAcctFour"
                .LastName = "LNAcctFour"
                .Address1 = "123 Fourth St"
                .City = "JonesboroFour"
                .State = "AR"
                .SSN = "412345678"
                .Zip = "44444"
                .Race = "W"
                .Gender = "M"
                .PIN = "456789"
                .Location = "Location-4-4"
                .IsActive = True
                .DOB = #4/4/2001#
                .DateArrived = CDate("#4/4/2016#")
                .Balance = 40D
                .Phone = String.Empty
            End With
            Inmates(0) = InmateOne
            Inmates(1) = InmateTwo
            Inmates(2) = InmateThree
            Inmates(3) = InmateFour
            Result.Inmates = Inmates
            Response.IsValid = True
        Else
            ' On error the inmate list is Nothing rather than an empty array, so callers must
            ' check IsValid before reading it.
            Result.Inmates = NoInmates
            Response.IsValid = False
            Response.ErrorCodes = ErrorCodes
            Response.Messages = Messages
        End If
        Result.Response = Response
        Return Result
    End Function
End Class
