Partial Class ucVisitor
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucVisitor))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.dtDLDateExpire = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtDLDateIssued = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblRepresenting = New Infragistics.Win.Misc.UltraLabel()
        Me.txtRepresenting = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDLDateExpires = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDLDateIssued = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBarNumber = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBarNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbDLState = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblDLState = New Infragistics.Win.Misc.UltraLabel()
        Me.txtSurname = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtLastName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtMiddleName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblName = New Infragistics.Win.Misc.UltraLabel()
        Me.txtFirstName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDLN = New Infragistics.Win.Misc.UltraLabel()
        Me.chkIsAttorney = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDLNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UcVisitorFind2 = New appLockdown.ucVisitorFind()
        Me.lblVisitorFind = New Infragistics.Win.Misc.UltraLabel()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdHelp = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.lblAddNewVisitor = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHide = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UcVisitList1 = New appLockdown.ucVisitList()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbUsers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkVisitsByUser = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAllDates = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ucVisitor_Fill_Panel = New System.Windows.Forms.Panel()
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.picClose = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.EPError = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.EPWarning = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.dtDLDateExpire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDLDateIssued, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepresenting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDLState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSurname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDLNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcVisitorFind2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVisitsByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        Me.ucVisitor_Fill_Panel.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EPError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EPWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.dtDLDateExpire)
        Me.UltraTabPageControl2.Controls.Add(Me.dtDLDateIssued)
        Me.UltraTabPageControl2.Controls.Add(Me.lblRepresenting)
        Me.UltraTabPageControl2.Controls.Add(Me.txtRepresenting)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDLDateExpires)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDLDateIssued)
        Me.UltraTabPageControl2.Controls.Add(Me.lblBarNumber)
        Me.UltraTabPageControl2.Controls.Add(Me.txtBarNumber)
        Me.UltraTabPageControl2.Controls.Add(Me.cmbDLState)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDLState)
        Me.UltraTabPageControl2.Controls.Add(Me.txtSurname)
        Me.UltraTabPageControl2.Controls.Add(Me.txtLastName)
        Me.UltraTabPageControl2.Controls.Add(Me.txtMiddleName)
        Me.UltraTabPageControl2.Controls.Add(Me.lblName)
        Me.UltraTabPageControl2.Controls.Add(Me.txtFirstName)
        Me.UltraTabPageControl2.Controls.Add(Me.lblDLN)
        Me.UltraTabPageControl2.Controls.Add(Me.chkIsAttorney)
        Me.UltraTabPageControl2.Controls.Add(Me.txtDLNumber)
        Me.UltraTabPageControl2.Controls.Add(Me.UcVisitorFind2)
        Me.UltraTabPageControl2.Controls.Add(Me.lblVisitorFind)
        Me.UltraTabPageControl2.Controls.Add(Me.CmdClose)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdHelp)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdSave)
        Me.UltraTabPageControl2.Controls.Add(Me.lblAddNewVisitor)
        Me.UltraTabPageControl2.Controls.Add(Me.lblHide)
        Me.UltraTabPageControl2.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(1, 1)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(894, 479)
        '
        'dtDLDateExpire
        '
        Me.dtDLDateExpire.AllowNull = False
        Appearance6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtDLDateExpire.Appearance = Appearance6
        Me.dtDLDateExpire.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtDLDateExpire.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.SystemColors.Control
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtDLDateExpire.DateButtonAppearance = Appearance10
        Me.dtDLDateExpire.DateButtons.Add(DateButton1)
        Me.dtDLDateExpire.Format = "MM/dd/yyyy"
        Me.dtDLDateExpire.Location = New System.Drawing.Point(456, 91)
        Me.dtDLDateExpire.Name = "dtDLDateExpire"
        Me.dtDLDateExpire.NonAutoSizeHeight = 23
        Me.dtDLDateExpire.Size = New System.Drawing.Size(104, 21)
        Me.dtDLDateExpire.TabIndex = 337
        Me.dtDLDateExpire.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtDLDateExpire.Value = New Date(2009, 4, 17, 0, 0, 0, 0)
        '
        'dtDLDateIssued
        '
        Me.dtDLDateIssued.AllowNull = False
        Appearance8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtDLDateIssued.Appearance = Appearance8
        Me.dtDLDateIssued.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtDLDateIssued.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtDLDateIssued.DateButtonAppearance = Appearance17
        Me.dtDLDateIssued.DateButtons.Add(DateButton2)
        Me.dtDLDateIssued.Format = "MM/dd/yyyy"
        Me.dtDLDateIssued.Location = New System.Drawing.Point(152, 92)
        Me.dtDLDateIssued.Name = "dtDLDateIssued"
        Me.dtDLDateIssued.NonAutoSizeHeight = 23
        Me.dtDLDateIssued.Size = New System.Drawing.Size(104, 21)
        Me.dtDLDateIssued.TabIndex = 336
        Me.dtDLDateIssued.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtDLDateIssued.Value = New Date(2009, 4, 17, 0, 0, 0, 0)
        '
        'lblRepresenting
        '
        Appearance32.BackColor = System.Drawing.Color.White
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance32.ForeColor = System.Drawing.Color.DimGray
        Me.lblRepresenting.Appearance = Appearance32
        Me.lblRepresenting.BackColorInternal = System.Drawing.Color.White
        Me.lblRepresenting.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepresenting.Location = New System.Drawing.Point(32, 200)
        Me.lblRepresenting.Name = "lblRepresenting"
        Me.lblRepresenting.Size = New System.Drawing.Size(120, 21)
        Me.lblRepresenting.TabIndex = 335
        Me.lblRepresenting.Text = "Representing:"
        Me.lblRepresenting.Visible = False
        '
        'txtRepresenting
        '
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtRepresenting.Appearance = Appearance11
        Me.txtRepresenting.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtRepresenting.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepresenting.Location = New System.Drawing.Point(152, 200)
        Me.txtRepresenting.MaxLength = 50
        Me.txtRepresenting.Name = "txtRepresenting"
        Me.txtRepresenting.Nullable = False
        Me.txtRepresenting.Size = New System.Drawing.Size(168, 22)
        Me.txtRepresenting.TabIndex = 12
        Me.txtRepresenting.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtRepresenting.Visible = False
        '
        'lblDLDateExpires
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance12.ForeColor = System.Drawing.Color.DimGray
        Me.lblDLDateExpires.Appearance = Appearance12
        Me.lblDLDateExpires.BackColorInternal = System.Drawing.Color.White
        Me.lblDLDateExpires.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDLDateExpires.Location = New System.Drawing.Point(328, HighResPosOffset4)
        Me.lblDLDateExpires.Name = "lblDLDateExpires"
        Me.lblDLDateExpires.Size = New System.Drawing.Size(128, 21)
        Me.lblDLDateExpires.TabIndex = 333
        Me.lblDLDateExpires.Text = "DL Date Expires:"
        '
        'lblDLDateIssued
        '
        Appearance20.BackColor = System.Drawing.Color.White
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance20.ForeColor = System.Drawing.Color.DimGray
        Me.lblDLDateIssued.Appearance = Appearance20
        Me.lblDLDateIssued.BackColorInternal = System.Drawing.Color.White
        Me.lblDLDateIssued.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDLDateIssued.Location = New System.Drawing.Point(32, HighResPosOffset4)
        Me.lblDLDateIssued.Name = "lblDLDateIssued"
        Me.lblDLDateIssued.Size = New System.Drawing.Size(112, 21)
        Me.lblDLDateIssued.TabIndex = 331
        Me.lblDLDateIssued.Text = "DL Date Issued:"
        '
        'lblBarNumber
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Me.lblBarNumber.Appearance = Appearance21
        Me.lblBarNumber.BackColorInternal = System.Drawing.Color.White
        Me.lblBarNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBarNumber.Location = New System.Drawing.Point(328, 160)
        Me.lblBarNumber.Name = "lblBarNumber"
        Me.lblBarNumber.Size = New System.Drawing.Size(88, 21)
        Me.lblBarNumber.TabIndex = 330
        Me.lblBarNumber.Text = "Bar Number:"
        Me.lblBarNumber.Visible = False
        '
        'txtBarNumber
        '
        Appearance15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtBarNumber.Appearance = Appearance15
        Me.txtBarNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtBarNumber.Enabled = False
        Me.txtBarNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarNumber.Location = New System.Drawing.Point(456, 160)
        Me.txtBarNumber.MaxLength = 50
        Me.txtBarNumber.Name = "txtBarNumber"
        Me.txtBarNumber.Nullable = False
        Me.txtBarNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtBarNumber.TabIndex = 11
        Me.txtBarNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.txtBarNumber.Visible = False
        '
        'cmbDLState
        '
        Appearance16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbDLState.Appearance = Appearance16
        Me.cmbDLState.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbDLState.ButtonAppearance = Appearance36
        Me.cmbDLState.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbDLState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDLState.Location = New System.Drawing.Point(456, 67)
        Me.cmbDLState.Name = "cmbDLState"
        Me.cmbDLState.Size = New System.Drawing.Size(168, 22)
        Me.cmbDLState.TabIndex = 3
        Me.cmbDLState.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDLState
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance37.ForeColor = System.Drawing.Color.DimGray
        Me.lblDLState.Appearance = Appearance37
        Me.lblDLState.BackColorInternal = System.Drawing.Color.White
        Me.lblDLState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDLState.Location = New System.Drawing.Point(328, HighResPosOffset3)
        Me.lblDLState.Name = "lblDLState"
        Me.lblDLState.Size = New System.Drawing.Size(80, 21)
        Me.lblDLState.TabIndex = 326
        Me.lblDLState.Text = "DL State:"
        '
        'txtSurname
        '
        Appearance41.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtSurname.Appearance = Appearance41
        Me.txtSurname.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtSurname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurname.Location = New System.Drawing.Point(592, 128)
        Me.txtSurname.MaxLength = 3
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Nullable = False
        Me.txtSurname.Size = New System.Drawing.Size(32, 22)
        Me.txtSurname.TabIndex = 9
        Me.txtSurname.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtLastName
        '
        Appearance42.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtLastName.Appearance = Appearance42
        Me.txtLastName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(416, 128)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Nullable = False
        Me.txtLastName.Size = New System.Drawing.Size(168, 22)
        Me.txtLastName.TabIndex = 8
        Me.txtLastName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtMiddleName
        '
        Appearance43.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtMiddleName.Appearance = Appearance43
        Me.txtMiddleName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtMiddleName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(328, 128)
        Me.txtMiddleName.MaxLength = 50
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Nullable = False
        Me.txtMiddleName.Size = New System.Drawing.Size(80, 22)
        Me.txtMiddleName.TabIndex = 7
        Me.txtMiddleName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblName
        '
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.DimGray
        Me.lblName.Appearance = Appearance18
        Me.lblName.BackColorInternal = System.Drawing.Color.White
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(32, 128)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 21)
        Me.lblName.TabIndex = 321
        Me.lblName.Text = "Name:"
        '
        'txtFirstName
        '
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtFirstName.Appearance = Appearance19
        Me.txtFirstName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(152, 128)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Nullable = False
        Me.txtFirstName.Size = New System.Drawing.Size(168, 22)
        Me.txtFirstName.TabIndex = 6
        Me.txtFirstName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDLN
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Me.lblDLN.Appearance = Appearance4
        Me.lblDLN.BackColorInternal = System.Drawing.Color.White
        Me.lblDLN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDLN.Location = New System.Drawing.Point(32, HighResPosOffset3)
        Me.lblDLN.Name = "lblDLN"
        Me.lblDLN.Size = New System.Drawing.Size(120, 21)
        Me.lblDLN.TabIndex = 320
        Me.lblDLN.Text = "DL Number:"
        '
        'chkIsAttorney
        '
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.FontData.Name = "Arial"
        Appearance5.FontData.SizeInPoints = 10.0!
        Appearance5.ForeColor = System.Drawing.Color.DimGray
        Me.chkIsAttorney.Appearance = Appearance5
        Me.chkIsAttorney.BackColor = System.Drawing.Color.Transparent
        Me.chkIsAttorney.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIsAttorney.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsAttorney.Location = New System.Drawing.Point(32, 160)
        Me.chkIsAttorney.Name = "chkIsAttorney"
        Me.chkIsAttorney.Size = New System.Drawing.Size(133, 20)
        Me.chkIsAttorney.TabIndex = 10
        Me.chkIsAttorney.Text = "Attorney:"
        Me.chkIsAttorney.Visible = False
        '
        'txtDLNumber
        '
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.txtDLNumber.Appearance = Appearance1
        Me.txtDLNumber.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtDLNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLNumber.Location = New System.Drawing.Point(152, 68)
        Me.txtDLNumber.MaxLength = 1000
        Me.txtDLNumber.Name = "txtDLNumber"
        Me.txtDLNumber.Nullable = False
        Me.txtDLNumber.Size = New System.Drawing.Size(168, 22)
        Me.txtDLNumber.TabIndex = 2
        Me.txtDLNumber.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UcVisitorFind2
        '
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.UcVisitorFind2.Appearance = Appearance2
        Me.UcVisitorFind2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UcVisitorFind2.ButtonAppearance = Appearance3
        Me.UcVisitorFind2.Location = New System.Drawing.Point(112, 21)
        Me.UcVisitorFind2.Name = "UcVisitorFind2"
        Me.UcVisitorFind2.SearchNeeded = True
        Me.UcVisitorFind2.Size = New System.Drawing.Size(352, 22)
        Me.UcVisitorFind2.TabIndex = 1
        Me.UcVisitorFind2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblVisitorFind
        '
        Appearance30.BackColor = System.Drawing.Color.White
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance30.ForeColor = System.Drawing.Color.DimGray
        Me.lblVisitorFind.Appearance = Appearance30
        Me.lblVisitorFind.BackColorInternal = System.Drawing.Color.White
        Me.lblVisitorFind.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisitorFind.Location = New System.Drawing.Point(8, HighResPosOffset1)
        Me.lblVisitorFind.Name = "lblVisitorFind"
        Me.lblVisitorFind.Size = New System.Drawing.Size(120, 21)
        Me.lblVisitorFind.TabIndex = 18
        Me.lblVisitorFind.Text = "Visitor:"
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance33.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance33.Image = My.Resources.Resources.delete24
        Appearance33.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.CmdClose.Appearance = Appearance33
        Me.CmdClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.CmdClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.CmdClose.Location = New System.Drawing.Point(432, 360)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.CmdClose.TabIndex = 15
        Me.CmdClose.Text = "Close"
        Me.CmdClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance31.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance31.Image = My.Resources.Resources.help2_24
        Appearance31.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdHelp.Appearance = Appearance31
        Me.cmdHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdHelp.Location = New System.Drawing.Point(256, 360)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdHelp.TabIndex = 14
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdHelp.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.White
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance26.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance26.Image = My.Resources.Resources.check24
        Appearance26.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdSave.Appearance = Appearance26
        Me.cmdSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdSave.Location = New System.Drawing.Point(88, 360)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdSave.TabIndex = 13
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblAddNewVisitor
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.ForeColor = System.Drawing.Color.Red
        Me.lblAddNewVisitor.Appearance = Appearance14
        Me.lblAddNewVisitor.BackColorInternal = System.Drawing.Color.White
        Me.lblAddNewVisitor.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddNewVisitor.Location = New System.Drawing.Point(464, HighResPosOffset1)
        Me.lblAddNewVisitor.Name = "lblAddNewVisitor"
        Me.lblAddNewVisitor.Size = New System.Drawing.Size(144, 23)
        Me.lblAddNewVisitor.TabIndex = 115
        Me.lblAddNewVisitor.Text = "Adding Visitor"
        Me.lblAddNewVisitor.Visible = False
        '
        'lblHide
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance22.ForeColor = System.Drawing.Color.LightGray
        Appearance22.TextHAlignAsString = "Center"
        Appearance22.TextVAlignAsString = "Middle"
        Me.lblHide.Appearance = Appearance22
        Me.lblHide.BackColorInternal = System.Drawing.Color.White
        Me.lblHide.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHide.Location = New System.Drawing.Point(32, 64)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(600, 224)
        Me.lblHide.TabIndex = 134
        Me.lblHide.Text = "To create a new Visitor," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "enter their Driver License Number then press Enter."
        Me.lblHide.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(0, 416)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(896, 64)
        Me.Panel2.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UcVisitList1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(894, 479)
        '
        'UcVisitList1
        '
        Me.UcVisitList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcVisitList1.DisplayMultiple = False
        Me.UcVisitList1.DisplayUser = ucVisitList.DisplayUserEnum.CurrentUser
        Me.UcVisitList1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcVisitList1.Location = New System.Drawing.Point(0, 0)
        Me.UcVisitList1.Name = "UcVisitList1"
        Me.UcVisitList1.Size = New System.Drawing.Size(896, 480)
        Me.UcVisitList1.TabIndex = 0
        Me.UcVisitList1.Visitor = Nothing
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl6.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl6.Controls.Add(Me.lblAllDates)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl6.Controls.Add(Me.dtEndDate)
        Me.UltraTabPageControl6.Controls.Add(Me.dtStartDate)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(894, 479)
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance13.TextHAlignAsString = "Left"
        Me.UltraLabel2.Appearance = Appearance13
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(16, 80)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(208, HighResPosOffset1)
        Me.UltraLabel2.TabIndex = 289
        Me.UltraLabel2.Text = "Choose the Reports"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.cmbUsers)
        Me.Panel1.Controls.Add(Me.chkVisitsByUser)
        Me.Panel1.Controls.Add(Me.cmdView)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.UltraLabel15)
        Me.Panel1.Location = New System.Drawing.Point(8, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 264)
        Me.Panel1.TabIndex = 325
        '
        'cmbUsers
        '
        Appearance7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cmbUsers.Appearance = Appearance7
        Me.cmbUsers.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cmbUsers.ButtonAppearance = Appearance9
        Me.cmbUsers.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cmbUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUsers.Location = New System.Drawing.Point(40, HighResPosOffset1)
        Me.cmbUsers.Name = "cmbUsers"
        Me.cmbUsers.Size = New System.Drawing.Size(264, 22)
        Me.cmbUsers.TabIndex = 353
        Me.cmbUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'chkVisitsByUser
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Arial"
        Appearance25.FontData.SizeInPoints = 11.0!
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.chkVisitsByUser.Appearance = Appearance25
        Me.chkVisitsByUser.BackColor = System.Drawing.Color.White
        Me.chkVisitsByUser.BackColorInternal = System.Drawing.Color.White
        Me.chkVisitsByUser.Location = New System.Drawing.Point(64, 56)
        Me.chkVisitsByUser.Name = "chkVisitsByUser"
        Me.chkVisitsByUser.Size = New System.Drawing.Size(224, 20)
        Me.chkVisitsByUser.TabIndex = 352
        Me.chkVisitsByUser.Text = "Visits Entered By User"
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance27.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance27.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Appearance27.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdView.Appearance = Appearance27
        Me.cmdView.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdView.Location = New System.Drawing.Point(52, 808)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdView.TabIndex = 335
        Me.cmdView.Text = "View"
        Me.cmdView.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdView.Visible = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance28.ForegroundAlpha = Infragistics.Win.Alpha.Opaque
        Appearance28.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        Appearance28.ImageAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.cmdPrint.Appearance = Appearance28
        Me.cmdPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ImageSize = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.cmdPrint.Location = New System.Drawing.Point(180, 808)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(HighResPosOffset4, 40)
        Me.cmdPrint.TabIndex = 337
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdPrint.Visible = False
        '
        'UltraLabel15
        '
        Appearance29.BackColor = System.Drawing.Color.White
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.UltraLabel15.Appearance = Appearance29
        Me.UltraLabel15.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraLabel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel15.Location = New System.Drawing.Point(0, 0)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(600, 264)
        Me.UltraLabel15.TabIndex = 350
        '
        'lblAllDates
        '
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(150, Byte), Integer))
        Appearance40.TextHAlignAsString = "Center"
        Appearance40.TextVAlignAsString = "Middle"
        Me.lblAllDates.Appearance = Appearance40
        Me.lblAllDates.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblAllDates.HotTrackAppearance = Appearance39
        Me.lblAllDates.Location = New System.Drawing.Point(304, HighResPosOffset2)
        Me.lblAllDates.Name = "lblAllDates"
        Me.lblAllDates.Size = New System.Drawing.Size(64, HighResPosOffset1)
        Me.lblAllDates.TabIndex = 300
        Me.lblAllDates.Text = "All Dates"
        Me.lblAllDates.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraLabel3
        '
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance44.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance44
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(160, HighResPosOffset2)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(32, HighResPosOffset1)
        Me.UltraLabel3.TabIndex = 294
        Me.UltraLabel3.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.AllowNull = False
        Appearance51.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtEndDate.Appearance = Appearance51
        Me.dtEndDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtEndDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance57.BackColor = System.Drawing.Color.White
        Appearance57.BackColor2 = System.Drawing.SystemColors.Control
        Appearance57.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtEndDate.DateButtonAppearance = Appearance57
        Me.dtEndDate.DateButtons.Add(DateButton3)
        Me.dtEndDate.Format = "MM/dd/yyyy"
        Me.dtEndDate.Location = New System.Drawing.Point(200, HighResPosOffset2)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.NonAutoSizeHeight = 23
        Me.dtEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtEndDate.TabIndex = 293
        Me.dtEndDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtEndDate.Value = New Date(2009, 4, 17, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.AllowNull = False
        Appearance59.BorderColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dtStartDate.Appearance = Appearance59
        Me.dtStartDate.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dtStartDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Appearance60.BackColor = System.Drawing.Color.White
        Appearance60.BackColor2 = System.Drawing.SystemColors.Control
        Appearance60.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.dtStartDate.DateButtonAppearance = Appearance60
        Me.dtStartDate.DateButtons.Add(DateButton4)
        Me.dtStartDate.Format = "MM/dd/yyyy"
        Me.dtStartDate.Location = New System.Drawing.Point(40, HighResPosOffset2)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.NonAutoSizeHeight = 23
        Me.dtStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtStartDate.TabIndex = 292
        Me.dtStartDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.dtStartDate.Value = New Date(2009, 4, 17, 0, 0, 0, 0)
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance61.BackColor = System.Drawing.Color.White
        Appearance61.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance61.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(200, Byte), Integer))
        Appearance61.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance61
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(16, 16)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(616, HighResPosOffset1)
        Me.UltraLabel5.TabIndex = 291
        Me.UltraLabel5.Text = "Select the Period"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.UltraTabControl1.Appearance = Appearance23
        Me.UltraTabControl1.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraTabControl1.Location = New System.Drawing.Point(184, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.Panel2})
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl1.Size = New System.Drawing.Size(896, 503)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2010Ribbon
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowFixed
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.BottomLeft
        Me.UltraTabControl1.TabPadding = New System.Drawing.Size(1, 2)
        Appearance24.Image = My.Resources.Resources.user1_24
        UltraTab1.Appearance = Appearance24
        UltraTab1.Key = "Account"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Account"
        Appearance55.Image = My.Resources.Resources.book_open24
        UltraTab2.Appearance = Appearance55
        UltraTab2.Key = "Visits"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Visits"
        Appearance49.Image = My.Resources.Resources.text24
        UltraTab3.Appearance = Appearance49
        UltraTab3.Key = "Reports"
        UltraTab3.TabPage = Me.UltraTabPageControl6
        UltraTab3.Text = "Reports"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl1.TabSize = New System.Drawing.Size(100, 0)
        Me.UltraTabControl1.TabsPerRow = 5
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.Panel2)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(894, 479)
        '
        'ucVisitor_Fill_Panel
        '
        Me.ucVisitor_Fill_Panel.Controls.Add(Me.picClose)
        Me.ucVisitor_Fill_Panel.Controls.Add(Me.UltraExplorerBar1)
        Me.ucVisitor_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.ucVisitor_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ucVisitor_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucVisitor_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.ucVisitor_Fill_Panel.Name = "ucVisitor_Fill_Panel"
        Me.ucVisitor_Fill_Panel.Size = New System.Drawing.Size(1080, 508)
        Me.ucVisitor_Fill_Panel.TabIndex = 0
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraExplorerBar1.AnimationEnabled = False
        Me.UltraExplorerBar1.AnimationSpeed = Infragistics.Win.UltraWinExplorerBar.AnimationSpeed.UltraFast
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance62.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraExplorerBar1.Appearance = Appearance62
        Me.UltraExplorerBar1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraExplorerBar1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UltraExplorerBarItem1.Key = "AddVisit"
        Appearance58.Image = My.Resources.Resources.calendar24
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance58
        UltraExplorerBarItem1.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem1.Text = "Add Visit"
        UltraExplorerBarItem1.ToolTipText = "Click to add a visit to the selected visitor."
        UltraExplorerBarItem2.Key = "AddInmateVisit"
        Appearance56.Image = My.Resources.Resources.calendar24
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance56
        UltraExplorerBarItem2.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem2.Text = "Add Inmate Visit"
        UltraExplorerBarItem2.ToolTipText = "Click to add a visit to the selected visitor."
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2})
        UltraExplorerBarGroup1.Key = "VisitorTasks"
        UltraExplorerBarGroup1.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup1.Text = "Visitor Tasks"
        UltraExplorerBarItem3.Key = "VisitView"
        Appearance63.Image = My.Resources.Resources.note24
        UltraExplorerBarItem3.Settings.AppearancesSmall.Appearance = Appearance63
        UltraExplorerBarItem3.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem3.Text = "View"
        UltraExplorerBarItem3.ToolTipText = "Click to view the selected visit."
        UltraExplorerBarItem4.Key = "VisitPrint"
        Appearance64.Image = My.Resources.Resources.printer24
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance64
        UltraExplorerBarItem4.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem4.Text = "Print"
        UltraExplorerBarItem4.ToolTipText = "Click to print out the selected visit."
        UltraExplorerBarItem5.Key = "VisitVoid"
        Appearance65.Image = My.Resources.Resources.band_aid24
        UltraExplorerBarItem5.Settings.AppearancesSmall.Appearance = Appearance65
        UltraExplorerBarItem5.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem5.Text = "Fix Visit"
        UltraExplorerBarItem5.ToolTipText = "Click to void the selected transaction."
        UltraExplorerBarItem6.Key = "SignOutVisit"
        Appearance52.Image = My.Resources.Resources.alarmclock24
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance52
        UltraExplorerBarItem6.Text = "Sign Out Visit"
        UltraExplorerBarItem7.Key = "AddInmates"
        Appearance50.Image = My.Resources.Resources.add24
        UltraExplorerBarItem7.Settings.AppearancesSmall.Appearance = Appearance50
        UltraExplorerBarItem7.Text = "Add Inmates"
        UltraExplorerBarItem8.Key = "RemoveInmates"
        Appearance53.Image = My.Resources.Resources.delete24
        UltraExplorerBarItem8.Settings.AppearancesSmall.Appearance = Appearance53
        UltraExplorerBarItem8.Text = "Remove Inmates"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem7, UltraExplorerBarItem8})
        UltraExplorerBarGroup2.Key = "VisitReport"
        UltraExplorerBarGroup2.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup2.Text = "Visit Tasks"
        UltraExplorerBarItem9.Key = "ReportView"
        Appearance54.Image = My.Resources.Resources.note24
        UltraExplorerBarItem9.Settings.AppearancesSmall.Appearance = Appearance54
        UltraExplorerBarItem9.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem9.Text = "View"
        UltraExplorerBarItem9.ToolTipText = "Click to view the selected reports."
        UltraExplorerBarItem10.Key = "ReportPrint"
        Appearance38.Image = My.Resources.Resources.printer24
        UltraExplorerBarItem10.Settings.AppearancesSmall.Appearance = Appearance38
        UltraExplorerBarItem10.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarItem10.Text = "Print"
        UltraExplorerBarItem10.ToolTipText = "Click to print out the selected reports."
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem9, UltraExplorerBarItem10})
        UltraExplorerBarGroup3.Key = "ReportTasks"
        UltraExplorerBarGroup3.Settings.ShowToolTips = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup3.Text = "Report Tasks"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3})
        Me.UltraExplorerBar1.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance66.BorderColor = System.Drawing.Color.White
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.Appearance = Appearance66
        Appearance67.BackColor = System.Drawing.Color.White
        Appearance67.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(240, Byte), Integer))
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance67
        Appearance68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar1.GroupSettings.AppearancesSmall.HeaderHotTrackAppearance = Appearance68
        Me.UltraExplorerBar1.GroupSettings.BorderStyleItemArea = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraExplorerBar1.GroupSpacing = 35
        Me.UltraExplorerBar1.ImageSizeLarge = New System.Drawing.Size(HighResPosOffset2, HighResPosOffset2)
        Me.UltraExplorerBar1.ImageSizeSmall = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar1.ItemSettings.AppearancesSmall.Appearance = Appearance45
        Appearance46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar1.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance46
        Me.UltraExplorerBar1.ItemSettings.MaxLines = 2
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Margins.Left = 12
        Me.UltraExplorerBar1.Margins.Right = 12
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        ScrollBarLook1.Appearance = Appearance47
        Me.UltraExplorerBar1.ScrollBarLook = ScrollBarLook1
        Me.UltraExplorerBar1.ShowDefaultContextMenu = False
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(184, 510)
        Me.UltraExplorerBar1.StateButtonCheckStyle = Infragistics.Win.UltraWinExplorerBar.StateButtonCheckStyle.RadioButton
        Me.UltraExplorerBar1.TabIndex = 14
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.XPExplorerBar
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.picClose.Appearance = Appearance48
        Me.picClose.BorderShadowColor = System.Drawing.Color.Empty
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), Object)
        Me.picClose.Location = New System.Drawing.Point(1054, 2)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Me.picClose.TabIndex = 137
        '
        'EPError
        '
        Me.EPError.ContainerControl = Me
        Me.EPError.Icon = CType(resources.GetObject("EPError.Icon"), System.Drawing.Icon)
        '
        'EPWarning
        '
        Me.EPWarning.ContainerControl = Me
        Me.EPWarning.Icon = CType(resources.GetObject("EPWarning.Icon"), System.Drawing.Icon)
        '
        'ucVisitor
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.Controls.Add(Me.ucVisitor_Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucVisitor"
        Me.Size = New System.Drawing.Size(1080, 508)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.dtDLDateExpire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDLDateIssued, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepresenting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDLState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDLNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcVisitorFind2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVisitsByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        Me.ucVisitor_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EPError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EPWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
