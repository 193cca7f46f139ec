' Lets the user lay out a printed check by dragging label, text and picture controls around a
' panel, adding free text controls, copying original ones and hiding unwanted ones, then saving
' the layout. Start fills the combo lists and calls UpdateDisplay, which rebuilds saved custom
' controls, hides removed ones, hooks the three mouse handlers and places each LBL, TXT or PIC
' control from its saved ChkX/ChkY fraction. cmdSave_Click writes those fractions and two
' delimited strings back in the same formats UpdateDisplay reads, so the two must stay in step.
' The copy and remove buttons set a one-shot mode that the next left click on a control consumes
' in MyMouseDown.
Imports System.IO
Imports System.Text.RegularExpressions
Imports libLockdown
Imports libLockdown.Globals

Public Class ucCheckDesigner

    ''' <summary>
    ''' Set by a plain left click in MyMouseDown, cleared by MouseUp, a non-left click or the copy
    ''' and remove buttons; MyMouseMove only moves a control while it is True.
    ''' </summary>
    Private Dragging As Boolean
    ''' <summary>
    ''' One-shot modes: each is set by its button and cleared by the next left click on a control,
    ''' so at most one of the two is True at a time.
    ''' </summary>
    Private Copying As Boolean = False
    Private Removing As Boolean = False
    ''' <summary>
    ''' Last pointer position in this control's client coordinates, so that moves over different
    ''' child controls share one frame.
    ''' </summary>
    Private PointClicked As Point
    ''' <summary>
    ''' Suffix counters for new control names; UpdateDisplay counts the saved controls so that new
    ''' names continue after them.
    ''' </summary>
    Private NumberOfCustomControls As Integer = 0
    Private CopyControlCount As Integer = 0

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Must run before the designer is used; it fills the lists and then loads the saved layout.
    ''' </summary>
    Public Sub Start()


        ' With no current user the export link keeps its designer visibility.
        If (Not GlobalSettings.CurrentUser Is Nothing) Then
            If GlobalSettings.CurrentUser.UserName.ToUpper() = "ADMIN" Then
                lnkExportUnitTest.Visible = True
            Else
                lnkExportUnitTest.Visible = False
            End If
        End If

        LoadFormats()
        LoadFonts()
        LoadStyles()

        ' The signature line's visibility comes from a user option, not from the removed list,
        ' because save never writes this control into that list.
        lblSignatureLine.Visible = GlobalSettings.UserOptions.CheckResidentSignatureLine("")

        UpdateDisplay()

    End Sub

    ''' <summary>
    ''' Builds the saved layout. Custom controls are added first so that the loop below also hides,
    ''' rehooks and positions them.
    ''' </summary>
    Private Sub UpdateDisplay()


        'Add any additional text Custom Controls
        If GlobalSettings.UserOptions.CheckPrintingCustomTextControls("").Length > 0 Then
            ' The saved string holds controls separated by "||", each with four parts separated by
            ' "~~"; cmdAdd_Click refuses text containing either delimiter so this split stays
            ' aligned.
            Dim ct() As String = Regex.Split(GlobalSettings.UserOptions.CheckPrintingCustomTextControls(""), "\|\|")
            For Each s As String In ct
                'Format:  ControlName~~Text~~FontSize~~FontStyle
                Dim p() As String = Regex.Split(s, "~~")
                ' Parts 2 and 3 are the integer values written by cmdSave_Click, converted back to
                ' the font size and style enums.
                AddControl(p(0), p(1), CType(p(2), rptCheckPrint.CheckPrintFontSize), CType(p(3), rptCheckPrint.CheckPrintFontStyles))
                'Keep track of number of custom controls, used to name new custom controls
                If p(0).Substring(0, 14) = "txtCustomCntrl" Then
                    ' For example, saved controls txtCustomCntrl0 and txtCustomCntrl1 leave the
                    ' counter at 2, so the next added text is named txtCustomCntrl2.
                    NumberOfCustomControls += 1
                Else
                    CopyControlCount += 1
                End If
            Next
        End If

        'Remove any controls already removed needed
        Dim RemovedControls() As String = New String() {String.Empty}
        If GlobalSettings.UserOptions.CheckPrintingRemovedControls("").Length > 0 Then
            RemovedControls = Regex.Split(GlobalSettings.UserOptions.CheckPrintingRemovedControls(""), "\|\|")
        End If

        ' Only controls whose names begin with LBL, TXT or PIC, in any case, take part in the
        ' layout; other panel children such as the layout guides are left alone.
        For Each ctrl As Control In Fill_Panel.Controls
            Dim FirstThree As String = ctrl.Name.Substring(0, 3).ToUpper
            If FirstThree = "LBL" Or FirstThree = "TXT" Or FirstThree = "PIC" Then

                'Hide any controlls be removed
                For Each v As String In RemovedControls
                    If ctrl.Name = v Then
                        ctrl.Visible = False
                    End If
                Next

                'Add a MouseDown event handler to the control, this will allow them to be dragged
                RemoveHandler ctrl.MouseDown, AddressOf MyMouseDown
                RemoveHandler ctrl.MouseMove, AddressOf MyMouseMove
                RemoveHandler ctrl.MouseUp, AddressOf MyMouseUp

                AddHandler ctrl.MouseDown, AddressOf MyMouseDown
                AddHandler ctrl.MouseMove, AddressOf MyMouseMove
                AddHandler ctrl.MouseUp, AddressOf MyMouseUp

                'Set location from saved settings
                ctrl.Left = CInt(GlobalSettings.Registry.GetSettingDB("ChkX" & ctrl.Name, "0", GlobalSettings.Database, True, False) * layout1.Width + layout1.Left)
                ' Y is measured against three times layout1's height; for example 0.5 with Top 20
                ' and Height 200 gives 0.5*600+20 = 320.
                ctrl.Top = CInt(GlobalSettings.Registry.GetSettingDB("ChkY" & ctrl.Name, "0", GlobalSettings.Database, True, False) * (layout1.Height * 3) + layout1.Top)
            End If
        Next
    End Sub

    'Get the formats available from the CheckFormats Library
    Private Sub LoadFormats()

        ' Only these format items carry a DataValue that cmdReset_Click uses.
        cmbFormat.Items.Clear()
        Dim i As New Infragistics.Win.ValueListItem()
        i.DataValue = CheckFormats.CheckFormatTypes.MSMoney 'Ms Money
        i.DisplayText = "MS Money"
        cmbFormat.Items.Add(i)

        i = New Infragistics.Win.ValueListItem()
        i.DataValue = CheckFormats.CheckFormatTypes.GenericLaser1 'Laser 1
        i.DisplayText = "Laser 1"
        cmbFormat.Items.Add(i)

    End Sub

    'List the fonts available
    Private Sub LoadFonts()
        ' cmdAdd_Click casts the selected index, not DataValue, to CheckPrintFontSize, so the
        ' order of these items is what picks the size.
        cmbFont.Items.Clear()
        Dim i As New Infragistics.Win.ValueListItem()
        i.DataValue = CheckFormats.CheckFormatTypes.MSMoney 'Ms Money
        i.DisplayText = "Arial, 10pt"
        cmbFont.Items.Add(i)

        i = New Infragistics.Win.ValueListItem()
        i.DataValue = CheckFormats.CheckFormatTypes.MSMoney 'Ms Money
        i.DisplayText = "Arial, 8pt"
        cmbFont.Items.Add(i)

        cmbFont.SelectedIndex = 0
    End Sub

    'List the styles available
    Private Sub LoadStyles()
        ' As with fonts, cmdAdd_Click casts the selected index to CheckPrintFontStyles, so the
        ' item order is what counts.
        cmbStyle.Items.Clear()
        Dim i As New Infragistics.Win.ValueListItem()
        i.DataValue = CheckFormats.CheckFormatTypes.MSMoney 'Regular
        i.DisplayText = "Regular"
        cmbStyle.Items.Add(i)

        i = New Infragistics.Win.ValueListItem()
        i.DataValue = CheckFormats.CheckFormatTypes.MSMoney 'Bold
        i.DisplayText = "Bold"
        cmbStyle.Items.Add(i)

        i = New Infragistics.Win.ValueListItem()
        i.DataValue = CheckFormats.CheckFormatTypes.MSMoney 'Italic
        i.DisplayText = "Italicized"
        cmbStyle.Items.Add(i)

        cmbStyle.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A left click does one of three things: finish a pending copy, finish a pending removal, or
    ''' start a drag. Any other button ends a drag and leaves a pending mode waiting.
    ''' </summary>
    Private Sub MyMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim label As Control = CType(sender, Control)

            If Copying Then

                ' The mode is cleared before any checks, so a refused or cancelled copy still
                ' needs the Copy button again.
                Copying = False

                'Do not copy custom controls
                If label.Name.Substring(0, 3).ToUpper() <> "TXT" AndAlso label.Name.Substring(0, 3).ToUpper() <> "LBL" _
                    OrElse (label.Name.Length > 14 AndAlso (label.Name.Substring(0, 14) = "txtCustomCntrl" OrElse label.Name.Substring(0, 14) = "txtCopyControl")) Then
                    ' Because AndAlso binds tighter than OrElse, this rejects names not starting
                    ' with TXT or LBL (pictures included) and any name that starts with
                    ' txtCustomCntrl or txtCopyControl.
                    MsgBox("Invalid control to copy.  You can only copy original labels.  You can not copy controls that are copies or have been created.")
                Else
                    If MessageBox.Show("Are you sure you want to copy the following control?" & vbCrLf & vbCrLf & label.Text, "Confirm Copy", MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.OK Then
                        Dim FontSize As rptCheckPrint.CheckPrintFontSize = rptCheckPrint.CheckPrintFontSize.Arial10pt
                        ' A 5.25-point font is treated as the 8pt size, matching how save and
                        ' AddControl map sizes; the copy always starts Regular.
                        If label.Font.SizeInPoints = 5.25 Then
                            FontSize = rptCheckPrint.CheckPrintFontSize.Arial8pt
                        End If
                        ' The copy's name embeds the source name; for example, with the counter at
                        ' 2, copying txtMemo1 gives txtCopyControl2txtMemo1, which the removal
                        ' check below depends on.
                        AddControl("txtCopyControl" & CopyControlCount.ToString & label.Name, label.Text, FontSize, rptCheckPrint.CheckPrintFontStyles.Regular)
                        CopyControlCount += 1
                    End If
                End If

            ElseIf Removing Then

                ' As with copying, the mode ends on this click whatever the outcome.
                Removing = False

                Dim OkToRemove As Boolean = True

                'Can not remove a control that has been copied
                For Each ct As Control In Fill_Panel.Controls
                    ' Stripping txtCopyControl plus its digits recovers the source name; for
                    ' example txtCopyControl2txtMemo1 becomes txtMemo1, which blocks removing
                    ' txtMemo1.
                    If ct.Name.StartsWith("txtCopy") AndAlso Regex.Replace(ct.Name, "txtCopyControl[0-9]+", String.Empty) = label.Name Then
                        MsgBox("You can not remove a control that has been copied")
                        OkToRemove = False
                        Exit For
                    End If
                Next

                'Ok one control can not be removed
                If label.Name = "lblSignatureLine" Then
                    OkToRemove = False
                    MsgBox("Control can not be removed because it's visibility is set a user option")
                End If

                If OkToRemove Then
                    If MessageBox.Show("Are you sure you want to remove the following control?" & vbCrLf & vbCrLf & label.Text, "Confirm Remove", MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.OK Then
                        ' Removal only hides the control; cmdSave_Click records hidden controls by
                        ' name, and cmdReAddFields_Click can show them again.
                        label.Visible = False
                    End If
                End If

            Else
                Dragging = True
                ' The click is converted from the clicked control's coordinates to this control's,
                ' the same frame MyMouseMove uses.
                PointClicked = PointToClient(label.PointToScreen(New Point(e.X, e.Y)))
            End If
        Else
            Dragging = False
        End If
    End Sub

    ''' <summary>
    ''' Moves the control by the pointer's change since the last event. For example, PointClicked
    ''' (100,50) and a new point (105,48) shift the control 5 right and 2 up.
    ''' </summary>
    Private Sub MyMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Dragging Then

            Dim label As Control = CType(sender, Control)
            Dim newPoint As Point = PointToClient(label.PointToScreen(New Point(e.X, e.Y)))
            Dim origLocation As Point = label.Location

            label.Location = New Point(label.Location.X + newPoint.X - PointClicked.X, label.Location.Y + newPoint.Y - PointClicked.Y)

            ' The control must stay strictly inside layout1 horizontally and between layout1's top
            ' and layout3's bottom; a move that touches or crosses an edge is undone.
            If label.Left <= layout1.Left Or label.Left + label.Width >= layout1.Left + layout1.Width _
                Or label.Top <= layout1.Top Or label.Top + label.Height >= layout3.Top + layout3.Height Then
                label.Location = origLocation
            End If
            ' Updated even when the move was undone, so the next event measures from the current
            ' pointer position.
            PointClicked = newPoint

        End If
    End Sub

    Private Sub MyMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dragging = False
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        RunReports(modPrinting.ViewPrintEnum.Print)
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        Dim hf As New frmHelpDisplay()
        hf.ShowHelpFile(frmHelpDisplay.HelpFileEnum.ResidentReports)
        hf.Show()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Dim c As Control = Me
        CType(Me.ParentForm, appLockdown.Form1).DisplayStack.CloseScreen(c, False)
    End Sub

    ''' <summary>
    ''' Builds one sample resident and one check transaction with fixed values and hands them to the
    ''' check report marked as a test print, sent to the requested destination.
    ''' </summary>
    Private Sub RunReports(ByVal Destination As modPrinting.ViewPrintEnum)

        Dim fel As New FinancialEntityList
        Dim tl As New TransactionList
        Dim fe As FinancialEntity = fel.NewEntity
        fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        fe.FirstName = "JOHN"
        fe.LastName = "DOE"
        fe.ResidentIDString = "123456789"
        Dim tr As Transaction = tl.NewTransaction
        tr.CheckNumber = 99999
        tr.CommentOrig = "THIS IS A TEST CHECK TO DETERMINE PRINT AND LAYOUT ACCURACY."
        tr.DateWritten = Now
        tr.PayableTo = "TEST PAYABLE TO XXXXXXXXX"
        ' The transaction is linked to the sample resident by its EntityID.
        tr.PrimaryEntityID = fe.EntityID
        tr.Type = Transaction.TransactionType.Check
        tr.WriteAmount = 9999

        Dim rc As New rptCheckPrint
        rc.Residents = fel
        rc.Transactions = tl
        rc.IsTestPrint = True

        ShowReport(Destination, rc, "", 1)

    End Sub

    ''' <summary>
    ''' Saves the position of every layout control, then the custom control and removed control
    ''' strings that UpdateDisplay reads back.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim sb As New System.Text.StringBuilder
        Dim CustomControls As String = String.Empty
        Dim RemovedControls As String = String.Empty


        For Each ctrl As Control In Fill_Panel.Controls

            Dim FirstThree As String = ctrl.Name.Substring(0, 3).ToUpper

            If FirstThree = "LBL" Or FirstThree = "TXT" Or FirstThree = "PIC" Then


                ' The inverse of the load formula; for example, Left 110 with layout1.Left 10 and
                ' Width 400 stores (110-10)/400 = 0.25.
                GlobalSettings.Registry.SaveSettingDB("ChkX" & ctrl.Name, CDbl((ctrl.Left - layout1.Left) / layout1.Width).ToString(), GlobalSettings.Database, True)
                GlobalSettings.Registry.SaveSettingDB("ChkY" & ctrl.Name, CDbl((ctrl.Top - layout1.Top) / (layout1.Height * 3)).ToString(), GlobalSettings.Database, True)

                Dim CustomControl As Boolean = False
                ' Only created and copied controls are serialized, since the original controls
                ' exist in the designer and need only their positions.
                If ctrl.Name.Length > 13 AndAlso (ctrl.Name.Substring(0, 14) = "txtCustomCntrl" OrElse ctrl.Name.Substring(0, 14) = "txtCopyControl") Then

                    Dim size As rptCheckPrint.CheckPrintFontSize = rptCheckPrint.CheckPrintFontSize.Arial10pt
                    Dim style As rptCheckPrint.CheckPrintFontStyles = rptCheckPrint.CheckPrintFontStyles.Regular
                    ' Italic is checked before bold, so a font that is both is saved as
                    ' Italicized; AddControl applies a single style.
                    If ctrl.Font.Italic Then
                        style = rptCheckPrint.CheckPrintFontStyles.Italicized
                    ElseIf ctrl.Font.Bold Then
                        style = rptCheckPrint.CheckPrintFontStyles.Bold
                    End If

                    ' Exactly 5.25 points is recorded as Arial8pt; any other size is recorded as
                    ' Arial10pt.
                    If ctrl.Font.SizeInPoints = 5.25 Then
                        size = rptCheckPrint.CheckPrintFontSize.Arial8pt
                    End If

                    If CustomControls.Length > 0 Then CustomControls &= "||"
                    'Controls Have 4 Parts:  ControlName~~Text~~FontSize~~FontStyle
                    CustomControls &= ctrl.Name & "~~" & ctrl.Text & "~~" & CType(size, Integer).ToString & "~~" & CType(style, Integer).ToString
                End If

                ' lblSignatureLine is left out because its visibility follows a user option.
                If Not ctrl.Visible AndAlso ctrl.Name <> "lblSignatureLine" Then
                    If RemovedControls.Length > 0 Then RemovedControls &= "||"
                    RemovedControls &= ctrl.Name
                End If

            End If
        Next

        ' Positions have already been written above, so an oversized custom list loses only the
        ' custom controls; the removed list is still saved and the saved message still shows.
        If CustomControls.Length > 999 Then
            MsgBox("Custom Controls not saved.  There are too many controls to save.")
        Else
            GlobalSettings.UserOptions.CheckPrintingCustomTextControls("") = CustomControls
        End If
        GlobalSettings.UserOptions.CheckPrintingRemovedControls("") = RemovedControls

        MessageBox.Show("Layout Saved", "Check Designer")
    End Sub

    ''' <summary>
    ''' Resets the chosen format through CheckFormats, empties both saved control strings, and
    ''' closes the screen so that the next Start adds no custom controls.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click

        If cmbFormat.SelectedIndex < 0 Then
            MsgBox("Select a format to use for the reset.", MsgBoxStyle.Exclamation)
        Else
            Dim cf As New CheckFormats
            cf.ResetFormat(CType(cmbFormat.SelectedItem.DataValue, CheckFormats.CheckFormatTypes))

            GlobalSettings.UserOptions.CheckPrintingRemovedControls("") = String.Empty
            GlobalSettings.UserOptions.CheckPrintingCustomTextControls("") = String.Empty

            ' Force a close/reopen refresh
            Dim c As Control = Me
            CType(Me.ParentForm, appLockdown.Form1).DisplayStack.CloseScreen(c, False)

        End If
    End Sub

    Private Sub lblAccountInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountInfo.Click

    End Sub

    ''' <summary>
    ''' Shows the add-text panel; cmdAdd_Click hides it again on success.
    ''' </summary>
    Private Sub cmdAddText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddText.Click
        pnlAddControl.Visible = True
    End Sub


    Private Sub cmdRemoveControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveControl.Click
        Removing = True
        Copying = False
        Dragging = False
        MsgBox("Click the control you wish to remove.")
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Copying = True
        Removing = False
        Dragging = False
        MsgBox("Click the control you wish to copy.")
    End Sub

    ''' <summary>
    ''' The delimiters are refused so the saved string splits back into the same parts in
    ''' UpdateDisplay.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Regex.IsMatch(RichTextBox1.Text, "\|\|") OrElse Regex.IsMatch(RichTextBox1.Text, "~~") Then
            MsgBox("Custom text can not include ""||"" Or ""~~""")
        Else
            ' The name continues the custom counter, for example txtCustomCntrl3 when three
            ' already exist.
            AddControl("txtCustomCntrl" & NumberOfCustomControls.ToString(), RichTextBox1.Text, CType(cmbFont.SelectedIndex, rptCheckPrint.CheckPrintFontSize), CType(cmbStyle.SelectedIndex, rptCheckPrint.CheckPrintFontStyles))
            NumberOfCustomControls += 1
            pnlAddControl.Visible = False
            RichTextBox1.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Creates a label styled like txtMemo1 at layout1's location, owned by Fill_Panel and hooked
    ''' for dragging. Arial10pt takes txtMemo1's font and any other size takes txtBankInfo's; Bold
    ''' or Italicized replaces the style, and Regular keeps the base font.
    ''' </summary>
    Private Sub AddControl(ByVal name As String, ByVal value As String, ByVal FontSize As rptCheckPrint.CheckPrintFontSize, ByVal FontStyle As rptCheckPrint.CheckPrintFontStyles)

        Dim CustomText As New Infragistics.Win.Misc.UltraLabel()
        CustomText.BorderStyleOuter = txtMemo1.BorderStyleOuter
        CustomText.BorderStyleInner = txtMemo1.BorderStyleInner
        CustomText.Appearance.BorderColor = txtMemo1.Appearance.BorderColor
        CustomText.BackColor = txtMemo1.BackColor
        CustomText.Location = layout1.Location
        CustomText.AutoSize = True
        CustomText.Text = value
        CustomText.Name = name
        CustomText.Parent = Fill_Panel
        CustomText.Visible = True
        Dim f As Font
        If FontSize = rptCheckPrint.CheckPrintFontSize.Arial10pt Then
            f = txtMemo1.Font
        Else
            f = txtBankInfo.Font
        End If
        Select Case FontStyle
            Case rptCheckPrint.CheckPrintFontStyles.Bold
                f = New Font(f, System.Drawing.FontStyle.Bold)
            Case rptCheckPrint.CheckPrintFontStyles.Italicized
                f = New Font(f, System.Drawing.FontStyle.Italic)
        End Select
        CustomText.Font = f
        Fill_Panel.Controls.Add(CustomText)

        AddHandler CustomText.MouseDown, AddressOf MyMouseDown
        AddHandler CustomText.MouseMove, AddressOf MyMouseMove
        AddHandler CustomText.MouseUp, AddressOf MyMouseUp
        ' Brought to the front so the new control is not hidden behind the original controls and
        ' can be clicked.
        CustomText.BringToFront()

    End Sub

    ''' <summary>
    ''' Shows every layout control again, created ones included, then puts the signature line back
    ''' to its user option; nothing is saved until cmdSave_Click.
    ''' </summary>
    Private Sub cmdReAddFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReAddFields.Click
        For Each ctrl As Control In Fill_Panel.Controls
            Dim FirstThree As String = String.Empty
            FirstThree = ctrl.Name.Substring(0, 3).ToUpper
            If FirstThree = "LBL" Or FirstThree = "TXT" Or FirstThree = "PIC" Then
                ctrl.Visible = True
            End If
        Next

        lblSignatureLine.Visible = GlobalSettings.UserOptions.CheckResidentSignatureLine("")

    End Sub

    ''' <summary>
    ''' Writes the current layout as text lines to a file in the server shared folder, replacing any
    ''' earlier file of that name.
    ''' </summary>
    Private Sub lnkExportToUnitTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkExportUnitTest.Click

        Dim sUnitTestExport As String
        Dim sb As New System.Text.StringBuilder
        Dim CustomControls As String = String.Empty
        Dim RemovedControls As String = String.Empty

        For Each ctrl As Control In Fill_Panel.Controls

            Dim FirstThree As String = ctrl.Name.Substring(0, 3).ToUpper

            If FirstThree = "LBL" Or FirstThree = "TXT" Or FirstThree = "PIC" Then


                ' Each line has the form SETTING;name;value;true;true, with the same fraction as
                ' cmdSave_Click.
                sUnitTestExport &= "SETTING;ChkX" & ctrl.Name & ";" & CDbl((ctrl.Left - layout1.Left) / layout1.Width).ToString() & ";true;true" & vbCrLf
                sUnitTestExport &= "SETTING;ChkY" & ctrl.Name & ";" & CDbl((ctrl.Top - layout1.Top) / (layout1.Height * 3)).ToString() & ";true;true" & vbCrLf

                'Save unit test export for possible late inclusion in the unit test
                ' The Unit Test sets up the default check form which are then changed
                '  by this screen.  To make changes to the form it is necessary to
                '  export there changes to the read only default check form

                If ctrl.Name.Length > 13 AndAlso (ctrl.Name.Substring(0, 14) = "txtCustomCntrl" OrElse ctrl.Name.Substring(0, 14) = "txtCopyControl") Then

                    Dim size As rptCheckPrint.CheckPrintFontSize = rptCheckPrint.CheckPrintFontSize.Arial10pt
                    Dim style As rptCheckPrint.CheckPrintFontStyles = rptCheckPrint.CheckPrintFontStyles.Regular
                    If ctrl.Font.Italic Then
                        style = rptCheckPrint.CheckPrintFontStyles.Italicized
                    ElseIf ctrl.Font.Bold Then
                        style = rptCheckPrint.CheckPrintFontStyles.Bold
                    End If

                    If ctrl.Font.SizeInPoints = 5.25 Then
                        size = rptCheckPrint.CheckPrintFontSize.Arial8pt
                    End If

                    If CustomControls.Length > 0 Then CustomControls &= "||"
                    'Controls Have 4 Parts:  ControlName~~Text~~FontSize~~FontStyle
                    CustomControls &= ctrl.Name & "~~" & ctrl.Text & "~~" & CType(size, Integer).ToString & "~~" & CType(style, Integer).ToString
                End If

                If Not ctrl.Visible AndAlso ctrl.Name <> "lblSignatureLine" Then
                    If RemovedControls.Length > 0 Then RemovedControls &= "||"
                    RemovedControls &= ctrl.Name
                End If

            End If
        Next

        If CustomControls.Length > 999 Then
            MsgBox("Custom Controls not Exported.  There are too many controls to Export.")
        Else
            ' This setting line carries an empty value; the custom control string is written into
            ' the final update line instead.
            sUnitTestExport &= "SETTING;CheckPrintingCustomTextControls;;true;true" & vbCrLf
        End If

        Dim sharedfolder As String = GlobalSettings.StationConfig.ServerSharedFolder & "\UnitTestCheckDesignerExport.txt"
        sUnitTestExport &= "SETTING;CheckPrintingRemovedControls;" & RemovedControls & ";true;true" & vbCrLf
        ' Each newline in the custom string is followed by a single quote in the output.
        sUnitTestExport &= "'Update Registry Set Value = '" & Regex.Replace(CustomControls, "\n", vbNewLine & "'") & "' where name like '%CheckPrintingCustomTextControls%'"
        ' FileMode.Create overwrites an existing export; the writer is closed before the stream.
        Dim fs As New FileStream(sharedfolder, FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs)
        sw.Write(sUnitTestExport)
        sw.Close()
        fs.Close()
        MsgBox("Exported to " & sharedfolder)

    End Sub

End Class
