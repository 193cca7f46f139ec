''' <summary>
''' Stands in for the canteen service by answering the synchronous weekly spending limit query with
''' fixed data. GetWeeklySpendingLimit compares the request's user and password with one hard-coded
''' pair. A match yields a single canned inmate and any other pair yields none. Either way the
''' response carries status "P" and an empty error description. No state is kept between calls, so
''' each result depends only on the request's credentials.
''' </summary>
Public Class BRISANEXCanteenMock
    Implements IWICSCanteenService

    Public Function BeginGetWeeklySpendingLimit(request As BRISANEXCanteenProxy.WeeklySpendingRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IWICSCanteenService.BeginGetWeeklySpendingLimit

    End Function

    Public Function BeginPostCanteenRefund(request As BRISANEXCanteenProxy.PostCanteenRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IWICSCanteenService.BeginPostCanteenRefund

    End Function

    Public Function BeginPostCanteenSale(request As BRISANEXCanteenProxy.PostCanteenRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IWICSCanteenService.BeginPostCanteenSale

    End Function

    Public Function EndGetWeeklySpendingLimit(asyncResult As IAsyncResult) As BRISANEXCanteenProxy.WeeklySpendingResponse Implements IWICSCanteenService.EndGetWeeklySpendingLimit

    End Function

    Public Function EndPostCanteenRefund(asyncResult As IAsyncResult) As BRISANEXCanteenProxy.PostCanteenResponse Implements IWICSCanteenService.EndPostCanteenRefund

    End Function

    Public Function EndPostCanteenSale(asyncResult As IAsyncResult) As BRISANEXCanteenProxy.PostCanteenResponse Implements IWICSCanteenService.EndPostCanteenSale

    End Function

    Public Function GetWeeklySpendingLimit(request As BRISANEXCanteenProxy.WeeklySpendingRequest) As BRISANEXCanteenProxy.WeeklySpendingResponse Implements IWICSCanteenService.GetWeeklySpendingLimit
        Dim answerback As New BRISANEXCanteenProxy.WeeklySpendingResponse
        ' Collects zero or one inmate. When the credentials do not match it stays empty, which
        ' still gives a zero-length array below rather than Nothing.
        Dim inmates As New ArrayList
        If request.user = "admin" AndAlso request.password = "service" Then
            Dim inmate As New BRISANEXCanteenProxy.Inmate
            ' Every field gets a fixed sample value. The money fields use different amounts (1.1
            ' to 6.6, skipping 5.5), so no two of them hold the same number.
            inmate.admitDate = #1/1/1900#
            inmate.bedId = "bedId"
            inmate.canteenPurchases = 1.1D
            inmate.canteenSpendingLimit = 2.2D
            inmate.computedCanteenSpendingLimit = 3.3D
            inmate.dob = #1/1/1900#
            inmate.facilityId = "facilityId"
            inmate.frozenAmount = 4.4D
            inmate.housingArea = "housingArea"
            inmate.inmateDOCNumber = "99999"
            inmate.InmateName = New BRISANEXCanteenProxy.Name
            inmate.InmateName.first = "John"
            inmate.InmateName.last = "Smith"
            inmate.InmateName.middle = "Steven"
            inmate.InmateName.suffix = "JR."
            inmate.releaseDate = #1/1/1900#
            inmate.status = "status"
            inmate.trustFundAccountBalance = 6.6D
            inmates.Add(inmate)
        End If
        ' Status and error description are set the same on both paths. Only the inmate count tells
        ' a matched login (one inmate) from an unmatched one (zero).
        answerback.errordesc = ""
        answerback.status = "P"
        ' ToArray with the Inmate type builds an Inmate-typed array instead of Object(), and that
        ' array is what gets assigned to Inmates.
        answerback.Inmates = inmates.ToArray(GetType(BRISANEXCanteenProxy.Inmate))
        Return answerback
    End Function

    Public Function PostCanteenRefund(request As BRISANEXCanteenProxy.PostCanteenRequest) As BRISANEXCanteenProxy.PostCanteenResponse Implements IWICSCanteenService.PostCanteenRefund

    End Function

    Public Function PostCanteenSale(request As BRISANEXCanteenProxy.PostCanteenRequest) As BRISANEXCanteenProxy.PostCanteenResponse Implements IWICSCanteenService.PostCanteenSale

    End Function
End Class
