' Stand-in for the Infragistics WinForms controls: the enumerations the program sets.

Namespace Global.Infragistics.Win
    Public Enum Alpha
        Opaque
        Transparent
        UseAlphaLevel
        [Default]
        OverrideAlphaLevel
    End Enum
    Public Enum AutoCompleteMode
        [Default]
        Append
        Suggest
        None
        SuggestAppend
    End Enum
    Public Enum ButtonAlignment
        [Default]
        [Right]
    End Enum
    Public Enum DefaultableBoolean
        [Default]
        [False]
        [True]
    End Enum
    Public Enum DropDownListAlignment
        [Default]
        [Right]
    End Enum
    Public Enum DropDownStyle
        [Default]
        DropDown
        DropDownList
    End Enum
    Public Enum GradientAlignment
        [Default]
        Element
        Client
        Form
        Container
        Control
        ControlToClient
        Group
        PerAxis
        Row
        [Top]
        WestEast
    End Enum
    Public Enum GradientStyle
        [Default]
        Vertical
        ForwardDiagonal
        BackwardDiagonal
        VerticalBump
        None
        Horizontal
        Elliptical
        Rectangular
        Circular
        GlassTop50
        GlassBottom
        HorizontalBump
        DiagonalLeft
        GlassTop25
        GlassLight50
        GlassTop33
        GlassTop50Percent50Percent
        GlassTop75
        GlassTopDown
        GlossyAlphaTopLeft
        GlossyBottomUp
        HorizontalCenter
        HorizontalReversed
        VerticalCenter
        VerticalSnap
        VerticalWrapDown
        VerticalWrapped
    End Enum
    Public Enum HAlign
        [Default]
        [Left]
        Center
        [Right]
    End Enum
    Public Enum ImageBackgroundStyle
        Stretched
        Centered
        Tiled
        [Default]
    End Enum
    Public Enum ScaleImage
        [Default]
        Always
        Never
        OnlyWhenNeeded
    End Enum
    Public Enum ShowInkButton
        [Default]
        Never
    End Enum
    Public Enum SoundEvents
        [Default]
        [Error]
        Warning
    End Enum
    Public Enum SpinButtonDisplayStyle
        [Default]
        OnRight
    End Enum
    Public Enum UIElementBorderStyle
        Solid
        InsetSoft
        None
        RaisedSoft
        Etched
        Rounded1
        Rounded4
        [Default]
        Dotted
        Raised
        Dashed
        Rounded3
        Etched3D
        Inset
        Rounded2
        SolidBold
        Underline
        WindowsVistaHot
        WindowsVistaIndented
    End Enum
    Public Enum UIElementButtonStyle
        WindowsVistaButton
        WindowsXPCommandButton
        Office2007RibbonButton
        WindowsVista
        FlatBorderless
        VisualStudio2005Button
        Flat
        Office2010Button
        Office2013Button
        Office2003ToolbarButton
        Borderless
        Button3D
        OfficeXPButton
        WindowsXPButton
        ButtonSoft
        Office2010CommandButton
        Office2010ToolbarButton
        ToolbarButtonFlat
        VistaButton
        WindowsXPToolbarButton
        Button3DClassic
        Button3DOldStyle
        ButtonSoftCarbon
        [Default]
        FlatButtonControl
        FormCaptionButtonArea
        ItemWithImage
        Office2003Button
        Office2003SearchBoxButton
        Office2007ButtonSeminormal
        Office2010QatButton
        Office2010RibbonFileMenuButtonUIElement
        Office2010TabClient
        Office2013
        Popup
        RoundedButton
        ToolbarButtonSoft
        VisualStudio2005ToolBar
        Web20
        WindowsSoftPopup
        WindowsVistaBarsCommand
        WindowsVistaFlatButton
        WindowsVistaToolbarButton
        WindowsXP
        WindowsXPButtonPainter
    End Enum
    Public Enum VAlign
        [Default]
        Middle
        Bottom
        [Top]
    End Enum
    Public Enum ValueListSortStyle
        [Default]
        Ascending
        None
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinExplorerBar
    Public Enum AnimationSpeed
        [Default]
        Fast
        Immediate
        UltraFast
    End Enum
    Public Enum GroupStyle
        [Default]
    End Enum
    Public Enum ItemDragStyle
        [Default]
    End Enum
    Public Enum StateButtonCheckStyle
        [Default]
        CheckBox
        RadioButton
        CheckButtons
        None
    End Enum
    Public Enum UltraExplorerBarViewStyle
        [Default]
        XP
        XPExplorerBar
        Office2003
        Outlook
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinGrid
    Public Enum Activation
        [Default]
        NoEdit
        Disabled
        ActivateOnly
        AllowEdit
    End Enum
    Public Enum AllowAddNew
        [Default]
        No
        Yes
    End Enum
    Public Enum AllowColMoving
        [Default]
        NotAllowed
    End Enum
    Public Enum AllowColSizing
        [Default]
        None
    End Enum
    Public Enum AllowColSwapping
        [Default]
        NotAllowed
    End Enum
    Public Enum AllowGroupMoving
        [Default]
        NotAllowed
    End Enum
    Public Enum AllowGroupSwapping
        [Default]
        NotAllowed
    End Enum
    Public Enum AutoFitStyle
        [Default]
        ResizeAllColumns
    End Enum
    Public Enum ButtonDisplayStyle
        [Default]
        Always
    End Enum
    Public Enum CellClickAction
        [Default]
        RowSelect
        Edit
        EditAndSelectText
        CellSelect
    End Enum
    Public Enum CellDisplayStyle
        [Default]
        PlainText
        FormattedText
    End Enum
    Public Enum ColumnAutoSizeMode
        [Default]
        AllRowsInBand
        SmartVisible
        VisibleRows
    End Enum
    Public Enum ColumnStyle
        [Default]
        CheckBox
        DropDownList
        Button
        DropDownValidate
    End Enum
    Public Enum HeaderCheckBoxVisibility
        [Default]
        Always
    End Enum
    Public Enum HeaderClickAction
        [Default]
        SortMulti
        SortSingle
        [Select]
    End Enum
    Public Enum LoadStyle
        [Default]
        LoadOnDemand
        PreloadRows
    End Enum
    Public Enum Nullable
        [Default]
        EmptyString
    End Enum
    Public Enum RefreshRow
        [Default]
        FireInitializeRow
        ReloadData
        RefreshDisplay
    End Enum
    Public Enum RowConnectorStyle
        [Default]
        None
    End Enum
    Public Enum RowLayoutSizing
        [Default]
        None
    End Enum
    Public Enum RowScrollAction
        [Default]
        [Top]
        First
        LineDown
        LineUp
    End Enum
    Public Enum RowSizing
        [Default]
        AutoFree
        AutoFixed
        Fixed
    End Enum
    Public Enum ScrollBounds
        [Default]
        ScrollToFill
        ScrollToLastItem
    End Enum
    Public Enum ScrollStyle
        [Default]
        Immediate
        Deferred
    End Enum
    Public Enum Scrollbar
        [Default]
        ShowIfNeeded
        Hide
    End Enum
    Public Enum Scrollbars
        [Default]
        Vertical
        Horizontal
        Both
        Automatic
        None
    End Enum
    Public Enum SelectType
        [Default]
        None
        [Single]
        Extended
    End Enum
    Public Enum ShowExpansionIndicator
        [Default]
        Never
    End Enum
    Public Enum SortIndicator
        [Default]
        Ascending
        Descending
        None
        Disabled
    End Enum
    Public Enum TabNavigation
        [Default]
        NextControl
        NextControlOnLastCell
    End Enum
    Public Enum TipStyle
        [Default]
        Hide
    End Enum
    Public Enum UltraGridAction
        [Default]
        AboveCell
        BelowCell
        EnterEditMode
        ExitEditMode
        NextCellByTab
        PrevCellByTab
        CommitRow
        PageDownCell
        PageUpCell
        NextRowPage
        PrevRowPage
        ToggleCellSel
    End Enum
    Public Enum UpdateMode
        [Default]
        OnCellChangeOrLostFocus
    End Enum
    Public Enum ViewStyle
        [Default]
        SingleBand
        [Single]
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinMaskedEdit
    Public Enum EditAsType
        [Default]
        [Time]
        [Date]
        DateTime
        UseSpecifiedMask
        [String]
        [Text]
        DateTimeValue
    End Enum
    Public Enum MaskMode
        [Default]
        IncludeBoth
        IncludeLiterals
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinProgressBar
    Public Enum ProgressBarStyle
        [Default]
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinStatusBar
    Public Enum MarqueeStyle
        [Default]
    End Enum
    Public Enum PanelSizingMode
        Adjustable = 0
        Automatic = 1
        Spring = 2
        Fixed = 3
    End Enum
    ''' <summary>Numbers as the designer writes them: 7 is a button panel, 9 a progress bar, 12 the current time.</summary>
    Public Enum PanelStyle
        [Text] = 0
        Button = 7
        Progress = 9
        Time = 12
    End Enum
    Public Enum ViewStyle
        [Default]
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinTabControl
    Public Enum UltraTabControlStyle
        [Default]
        Flat
        Office2010Ribbon
        VisualStudio2005
        Wizard
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinTabs
    Public Enum TabLayoutStyle
        [Default]
        SingleRowSizeToFit
        SingleRowFixed
        MultiRowFixed
        MultiRowSizingTab
        MultiRowTabAreaWithSizingBorder
        MultiRowTabsPerRow
        SingleRowTabsPerRow
    End Enum
    Public Enum TabOrientation
        [Default]
        TopLeft
        BottomLeft
        LeftTop
        RightTop
        VerticalLeft
    End Enum
    Public Enum TextOrientation
        [Default]
        Horizontal
    End Enum
End Namespace

Namespace Global.Infragistics.Win.UltraWinToolbars
    Public Enum DockedPosition
        [Default]
        [Bottom]
        [Left]
        [Right]
        [Top]
    End Enum
    Public Enum RuntimeCustomizationOptions
        [Default]
        None
    End Enum
    Public Enum ToolbarStyle
        ''' <summary>
        ''' Default is the only member here, so no other toolbar style can be set against this stub,
        ''' unlike the Infragistics enumeration, which also offers the Office and Visual Studio
        ''' styles.
        ''' </summary>
        [Default]
    End Enum
End Namespace
