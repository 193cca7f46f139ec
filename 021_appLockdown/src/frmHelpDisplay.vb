' Shows a help topic: the caller picks a topic from the enumeration, ShowHelpFile sets the window
' title and builds the path of an RTF file in the Help folder beside the executable, and
' DisplayHelp loads that file into the rich text box. Problems are reported as text in the box
' rather than as exceptions. ShowHelpFile can be called before or after the form is shown, since
' the controls exist once the constructor has run.
Imports System.IO
''' <summary>
''' A form used to display help to the user.
''' </summary>
Public Class frmHelpDisplay
#Region "Enumerations"
    ''' <summary>
    ''' Values are fixed by hand in numbered series, so a topic keeps its number if it is stored or
    ''' passed as an integer and new topics can be added inside a series without renumbering.
    ''' </summary>
    Public Enum HelpFileEnum
        'Getting Started
        WhereToStart = 1
        'Financial Help - 100 Series
        FinancialMain = 100
        Billing = 150
        BillingOptions = 151
        ReceiveMoney = 200
        ReceiveMoneyOptions = 201
        CheckWriting = 250
        CheckOptions = 251
        CheckbookOptions = 252
        OrderEditOptions = 275
        OrderEntryOptions = 276
        OrderReports = 277
        FinancialErrors = 300
        CashDrawer = 350
        'Technical Support - 500 Series
        HardwareSupport = 500
        PrinterSupport = 550
        ModemSupport = 600
        NetworkSupport = 650
        'User Services - 1000 Series
        Users = 1000
        UserOptions = 1001
        ResidentEditOptions = 1100
        ResidentHousing = 1101
        ResidentReports = 1102
        FundEditOptions = 1200
        'Program Options
        ProductsAndInventory = 5000
        ProgramOptions = 9000
    End Enum
#End Region

    ''' <summary>
    ''' Every named topic has its own case, and both the title and the file name are written out in
    ''' each case, so adding a topic means adding a member here and a matching case below.
    ''' </summary>
    Public Sub ShowHelpFile(ByVal Topic As HelpFileEnum)
        Select Case Topic
            Case HelpFileEnum.Billing
                Me.Text = "Billing Help"
                DisplayHelp(Application.StartupPath & "\Help\billing.rtf")
            Case HelpFileEnum.BillingOptions
                Me.Text = "Billing Options"
                DisplayHelp(Application.StartupPath & "\Help\billingoptions.rtf")
            Case HelpFileEnum.CashDrawer
                Me.Text = "Cash Drawer Options"
                DisplayHelp(Application.StartupPath & "\Help\cashdrawer.rtf")
            Case HelpFileEnum.CheckOptions
                Me.Text = "Check Options"
                DisplayHelp(Application.StartupPath & "\Help\checkoptions.rtf")
            Case HelpFileEnum.CheckbookOptions
                Me.Text = "Checkbook Options"
                DisplayHelp(Application.StartupPath & "\Help\checkbookoptions.rtf")
            Case HelpFileEnum.CheckWriting
                Me.Text = "Check Writing Help"
                DisplayHelp(Application.StartupPath & "\Help\checkwriting.rtf")
            Case HelpFileEnum.FinancialErrors
                Me.Text = "Financial Errors Help"
                ' File names do not always follow the member names; this one loads errors.rtf, and
                ' the resident topics use shortened res names.
                DisplayHelp(Application.StartupPath & "\Help\errors.rtf")
            Case HelpFileEnum.FinancialMain
                Me.Text = "Financial Help"
                DisplayHelp(Application.StartupPath & "\Help\financialmain.rtf")
            Case HelpFileEnum.FundEditOptions
                Me.Text = "Fund Edit Options"
                DisplayHelp(Application.StartupPath & "\Help\fundeditoptions.rtf")
            Case HelpFileEnum.HardwareSupport
                Me.Text = "Hardware Help"
                DisplayHelp(Application.StartupPath & "\Help\hardwaresupport.rtf")
            Case HelpFileEnum.ModemSupport
                Me.Text = "Modem Help"
                DisplayHelp(Application.StartupPath & "\Help\modemsupport.rtf")
            Case HelpFileEnum.NetworkSupport
                Me.Text = "Network Help"
                DisplayHelp(Application.StartupPath & "\Help\networksupport.rtf")
            Case HelpFileEnum.OrderEditOptions
                ' Titles may also differ from the member names, as here, where order editing is
                ' shown as resident orders.
                Me.Text = "Resident Order Options"
                DisplayHelp(Application.StartupPath & "\Help\ordereditoptions.rtf")
            Case HelpFileEnum.OrderEntryOptions
                Me.Text = "Order Entry Options"
                DisplayHelp(Application.StartupPath & "\Help\orderentryoptions.rtf")
            Case HelpFileEnum.OrderReports
                Me.Text = "Invoice Report Options"
                DisplayHelp(Application.StartupPath & "\Help\orderreports.rtf")
            Case HelpFileEnum.PrinterSupport
                Me.Text = "Printer Help"
                DisplayHelp(Application.StartupPath & "\Help\printersupport.rtf")
            Case HelpFileEnum.ProgramOptions
                Me.Text = "Program Options"
                DisplayHelp(Application.StartupPath & "\Help\programoptions.rtf")
            Case HelpFileEnum.ProductsAndInventory
                Me.Text = "Inventory Help"
                DisplayHelp(Application.StartupPath & "\Help\productsandinventory.rtf")
            Case HelpFileEnum.ReceiveMoney
                Me.Text = "Receive Money Help"
                DisplayHelp(Application.StartupPath & "\Help\receivemoney.rtf")
            Case HelpFileEnum.ReceiveMoneyOptions
                Me.Text = "Receive Money Options"
                DisplayHelp(Application.StartupPath & "\Help\receivemoneyoptions.rtf")
            Case HelpFileEnum.ResidentReports
                Me.Text = "Resident Reporting Options"
                DisplayHelp(Application.StartupPath & "\Help\resreports.rtf")
            Case HelpFileEnum.ResidentHousing
                Me.Text = "Resident Housing Options"
                DisplayHelp(Application.StartupPath & "\Help\reshousingoptions.rtf")
            Case HelpFileEnum.Users
                Me.Text = "Users Help"
                DisplayHelp(Application.StartupPath & "\Help\users.rtf")
            Case HelpFileEnum.UserOptions
                Me.Text = "User Options"
                DisplayHelp(Application.StartupPath & "\Help\useroptions.rtf")
            Case HelpFileEnum.WhereToStart
                Me.Text = "Getting Started Help"
                DisplayHelp(Application.StartupPath & "\Help\wheretostart.rtf")
            Case HelpFileEnum.ResidentEditOptions
                Me.Text = "Resident Edit Options"
                DisplayHelp(Application.StartupPath & "\Help\reseditoptions.rtf")
            ' Reached only for a number with no named member, such as 0 or 2 converted to the
            ' enumeration; no file is read.
            Case Else
                Me.Text = "UNKNOWN HELP"
                Me.rtxtHelp.Text = "UNKNOWN TOPIC"
        End Select
    End Sub

    ''' <summary>
    ''' Reads the whole file as text and hands it to the rich text box as RTF markup, so the file
    ''' must hold RTF source, not plain text.
    ''' </summary>
    Private Sub DisplayHelp(ByVal Filename As String)
        Try
            ' FileMode.Open throws if the file is absent, which sends a missing topic file to the
            ' Catch branch.
            Using mstream As IO.FileStream = New IO.FileStream(Filename, IO.FileMode.Open, IO.FileAccess.Read)
                Using reader As IO.StreamReader = New IO.StreamReader(mstream)
                    ' Setting Rtf parses the markup; text that is not valid RTF raises an
                    ' exception and also ends in the Catch branch, leaving the title already set
                    ' by ShowHelpFile.
                    Me.rtxtHelp.Rtf = reader.ReadToEnd
                End Using
            End Using
        Catch
            ' The bare Catch takes every failure, whether a missing file, denied access or bad
            ' RTF, and shows the same message without telling them apart.
            Me.rtxtHelp.Text = "TOPIC NOT FOUND"
        End Try
    End Sub
    ''' <summary>
    ''' The label and the picture both close the form, giving two click targets for the same exit.
    ''' </summary>
    Private Sub lblExitHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExitHelp.Click
        Me.Close()
    End Sub

    Private Sub picExitHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExitHelp.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the icon after InitializeComponent, so the resource icon overrides whatever the
    ''' designer assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Icon = My.Resources.LockIcon
    End Sub

    ''' <summary>
    ''' Runs when the form is first shown, so the label set in the designer is replaced at that
    ''' point.
    ''' </summary>
    Private Sub frmHelpDisplay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblSoftwareName.Text = "Lockdown"
    End Sub
End Class
