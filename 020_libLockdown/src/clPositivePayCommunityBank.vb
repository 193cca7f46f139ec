''' <summary>
''' Community Bank positive pay: the checks, voids and reissues given in Checks, written in the
''' layout of the site's positive pay template, as GenericPositivePay writes it.
''' </summary>
Public Class clPositivePayCommunityBank
    Inherits GenericPositivePay
End Class
