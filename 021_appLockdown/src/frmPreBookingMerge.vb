''' <summary>
''' A form that hosts the UcPreBooking1 control and adds no state of its own. On load it starts the
''' control and closes itself when the control raises CloseMe. ResidentEntityID and Merging pass
''' straight through to the control. InmateAdd hands its work to the main form and then restarts the
''' control.
''' </summary>
Public Class frmPreBookingMerge

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = My.Resources.IdCardIcon

    End Sub

    Private Sub frmPreBookingMerge_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        UcPreBooking1.Start()

        ' Each control CloseMe event reaches the Close call in CloseForm.
        AddHandler UcPreBooking1.CloseMe, AddressOf CloseForm

    End Sub

    ''' <summary>
    ''' The form keeps no copy of this value. Values set before the form is shown are already on the
    ''' control when Load calls Start.
    ''' </summary>
    Public Property ResidentEntityID As Long
        Get
            Return UcPreBooking1.ResidentEntityID
        End Get
        Set(value As Long)
            UcPreBooking1.ResidentEntityID = value
        End Set
    End Property

    Public Property Merging As Boolean
        Get
            Return UcPreBooking1.Merging
        End Get
        Set(value As Boolean)
            UcPreBooking1.Merging = value
        End Set
    End Property

    Private Sub CloseForm()

        Me.Close()

    End Sub

    Public Sub InmateAdd(ByVal Inmate As libLockdown.FinancialEntity, _
                         ByVal SingleEntry As Boolean, _
                         ByVal PayOffBillIDs() As Long, _
                         ByVal ShowDepositorEntry As Boolean, _
                         ByVal DisableCashDrawerFee As Boolean, _
                         ByVal DisableHoldFunds As Boolean, _
                         ByVal Type As frmAdd.PaymentTasks, _
                         ByVal KioskEntry As Boolean, _
                         ByVal ReceiveAndBill As Boolean, _
                         ByVal PreBooking As libLockdown.PreBooking)

        ' Forwards every argument unchanged, plus the user's AllowManualMoneyInput option as the
        ' last argument.
        TFGlobals.MainForm.InmateAdd(Inmate, SingleEntry, PayOffBillIDs, ShowDepositorEntry, DisableCashDrawerFee, DisableHoldFunds, Type, KioskEntry, ReceiveAndBill, PreBooking, libLockdown.Globals.GlobalSettings.UserOptions.AllowManualMoneyInput(""))

        ' Restarts the control after the main form's InmateAdd returns.
        UcPreBooking1.Start()

    End Sub

End Class
