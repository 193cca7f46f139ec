' Stand-in for the report engine: the report sections and their layout enums.
Imports System.ComponentModel

Namespace GrapeCity.ActiveReports.SectionReportModel

    Public Enum NewPage
        None
        Before
        After
        BeforeAfter
    End Enum

    ''' <summary>
    ''' NewColumn here has only None and BeforeAfter; the engine's enum also has Before and After,
    ''' so code built against this stub cannot use those two values.
    ''' </summary>
    Public Enum NewColumn
        None
        BeforeAfter
    End Enum

    Public Enum ColumnDirection
        DownAcross
        AcrossDown
    End Enum

    Public Enum GroupKeepTogether
        None
        FirstDetail
        All
    End Enum

    ''' <summary>
    ''' RepeatStyle here stops at None and OnPage, while the engine's enum also offers OnColumn, All
    ''' and OnPageIncludeNoDetail.
    ''' </summary>
    Public Enum RepeatStyle
        None
        OnPage
    End Enum

    ''' <summary>A band of the report: its controls are laid out each time the engine prints it.</summary>
    Public MustInherit Class Section
        Inherits Component

        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler
        Public Event AfterPrint As EventHandler

        Private ReadOnly _controls As ControlCollection

        Protected Sub New()
            _controls = New ControlCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property KeepTogether As Boolean
        Public Property BackColor As Color = Color.Transparent
        Public Property NewPage As NewPage

        Public ReadOnly Property Controls As ControlCollection
            Get
                Return _controls
            End Get
        End Property

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of ARControl)

        Private ReadOnly _owner As Section

        Friend Sub New(owner As Section)
            _owner = owner
        End Sub

        Public Sub AddRange(controls As ARControl())
            For Each c In controls
                Add(c)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As ARControl
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As ARControl)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
        End Sub
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
        Public Property ColumnCount As Integer = 1
        Public Property ColumnDirection As ColumnDirection
        Public Property RepeatToFill As Boolean
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class ReportHeader
        Inherits Section
    End Class

    Public Class ReportFooter
        Inherits Section
        Public Property PrintAtBottom As Boolean
    End Class

    ''' <summary>Starts a group; a new group starts whenever the field named by DataField changes value.</summary>
    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String = ""
        Public Property GroupKeepTogether As GroupKeepTogether
        Public Property RepeatStyle As RepeatStyle
        Public Property ColumnGroupKeepTogether As Boolean
        Public Property ColumnLayout As Boolean = True
        Public Property NewColumn As NewColumn
    End Class

    Public Class GroupFooter
        Inherits Section
        Public Property ColumnLayout As Boolean = True
        Public Property NewColumn As NewColumn
        Public Property PrintAtBottom As Boolean
    End Class

End Namespace
