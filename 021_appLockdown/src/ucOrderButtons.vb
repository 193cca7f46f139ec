' Builds a touch-style menu of product buttons, one page per 39 products of a group, and raises
' ProductClicked with the product behind whichever button is pressed. Assigning Products runs
' CreateButtons, which lays out every button at once, stores each button's group and page on it,
' and records each group's page count in PageCounts. The group buttons, the next/previous buttons
' and the initial layout all work the same way: they walk Controls and show only the buttons whose
' product group equals _CurrentGroup and whose page equals _CurrentPage. Those two fields start at
' group 2, page 1, matching the buttons CreateButtons leaves visible.
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown


Public Class ucOrderButtons

    Public Sub New()
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Backing field for Products; only the setter writes it, and each non-Nothing assignment
    ''' builds a fresh set of buttons from it.
    ''' </summary>
    Private _Products As ProductList
    Public Property Products() As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal value As ProductList)
            _Products = value
            If Not _Products Is Nothing Then
                CreateButtons()

            End If
        End Set
    End Property


    ''' <summary>
    ''' Places one MyButton per product in a grid of 13 rows by 3 columns per page. Products must
    ''' arrive grouped by GroupID, because a group is detected only when the ID differs from the
    ''' previous product's.
    ''' </summary>
    Private Sub CreateButtons()
        Dim Top As Integer
        Dim Left As Integer
        Dim CurrentGroup As Integer
        Dim Page As Integer

        ' Loads every product group so the nine fixed group buttons can show group names; IDs 2 to
        ' 10 map in order to cmdGroup1 to cmdGroup9, and any other ID is ignored.
        Dim Groups As New ProductGroupList
        Groups.DBFind(ProductGroupList.DBFindEnum.All, 0)
        For Each Group As ProductGroup In Groups
            Select Case Group.GroupID
                Case 2
                    cmdGroup1.Text = Group.Name
                Case 3
                    cmdGroup2.Text = Group.Name
                Case 4
                    cmdGroup3.Text = Group.Name
                Case 5
                    cmdGroup4.Text = Group.Name
                Case 6
                    cmdGroup5.Text = Group.Name
                Case 7
                    cmdGroup6.Text = Group.Name
                Case 8
                    cmdGroup7.Text = Group.Name
                Case 9
                    cmdGroup8.Text = Group.Name
                Case 10
                    cmdGroup9.Text = Group.Name

            End Select
        Next


        ' One font and one Appearance object are built here and assigned to every product button,
        ' so all buttons share the same styling instance.
        Dim ButtonFont As New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point, 0)
        Dim ButtonAppearance As New Infragistics.Win.Appearance
        ButtonAppearance.BorderColor = Color.FromArgb(99, 117, 214)
        ButtonAppearance.BackColor = Color.White
        ButtonAppearance.BackColor2 = Color.FromArgb(236, 233, 216)
        ButtonAppearance.ForeColor = Color.FromArgb(64, 64, 100)
        ButtonAppearance.ForegroundAlpha = Alpha.Transparent
        ButtonAppearance.ImageAlpha = Alpha.Opaque
        ButtonAppearance.TextHAlign = Infragistics.Win.HAlign.Left


        For Each p As Product In _Products
            ' On a new group the layout restarts at the top-left of page 1. Hashtable.Add throws
            ' if the same GroupID starts a second run later in the list, so the products must not
            ' split a group.
            If p.GroupID <> CurrentGroup Then
                Top = 0
                Left = 0
                Page = 1
                PageCounts.Add(p.GroupID, 1)
                CurrentGroup = p.GroupID

            End If
            Dim btn As New MyButton
            btn.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
            btn.Appearance = ButtonAppearance
            btn.ButtonStyle = UIElementButtonStyle.ToolbarButtonFlat
            btn.Font = ButtonFont
            btn.ImageSize = New Size(24, 24)
            ' The vertical position is row * 50 + 64; with 50-pixel-high buttons, row 0 sits at y
            ' 64 and row 12 at y 664.
            btn.Location = New System.Drawing.Point(Left, Top * 50 + 64)
            ' The control name is built from the product ID; the menu itself finds buttons by
            ' type, not by name.
            btn.Name = "btn" & p.ProductID
            btn.Size = New System.Drawing.Size(300, 50)
            btn.SupportThemes = False
            btn.TabIndex = 3
            btn.Text = p.ShortDescription & "   " & MoneyFormat(p.SalePrice)
            ' DataValue carries the Product back to ButtonClick, and PageNumber lets the paging
            ' handlers pick which buttons to show.
            btn.DataValue = p
            btn.PageNumber = Page
            Controls.Add(btn)
            AddHandler btn.Click, AddressOf ButtonClick
            ' Only group 2, page 1 starts visible, so the first screen agrees with the default
            ' _CurrentGroup and _CurrentPage.
            If p.GroupID = 2 And Page = 1 Then
                btn.Visible = True
            Else : btn.Visible = False
            End If
            Top += 1
            ' After row 12 the next row would start at y 714, past 664, so the column ends.
            ' Columns step by 362 pixels to x 0, 362 and 724; a fourth column would be at 1086, so
            ' the page number rises instead. Example: a group's 40th product lands on page 2 at
            ' (0, 64), and PageCounts for that group becomes 2.
            If Top * 50 + 64 > 664 Then
                Top = 0
                Left += 362
                If Left > 724 Then
                    Page += 1
                    PageCounts(p.GroupID) = Page
                    Left = 0
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Product button that also remembers the product it shows and the page it belongs to within
    ''' its group.
    ''' </summary>
    Private Class MyButton
        Inherits Infragistics.Win.Misc.UltraButton
        Protected Overrides Function CalculateWidthAvailable(ByVal width As Integer) As Integer

        End Function
        Private _DataValue As Object
        Public Property DataValue() As Object
            Get
                Return _DataValue
            End Get
            Set(ByVal value As Object)
                _DataValue = value
            End Set
        End Property
        Public PageNumber As Integer
    End Class

    ''' <summary>
    ''' Turns a click on any product button into ProductClicked; the casts hold because
    ''' CreateButtons wires this handler only to MyButton instances whose DataValue is a Product.
    ''' </summary>
    Private Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ProductClicked(DirectCast(DirectCast(sender, MyButton).DataValue, Product))
    End Sub

    ''' <summary>
    ''' Group whose buttons are shown; changed only by the group button handlers.
    ''' </summary>
    Private _CurrentGroup As Integer = 2
    ''' <summary>
    ''' One-based page within _CurrentGroup; the next and previous handlers keep it between 1 and
    ''' that group's page count.
    ''' </summary>
    Private _CurrentPage As Integer = 1
    ''' <summary>
    ''' Maps a GroupID to the highest page number CreateButtons reached for that group.
    ''' </summary>
    Private PageCounts As New Hashtable

    ' <summary>
    ' Occurs when the user clicks on a product button.
    ' </summary>

    Public Event ProductClicked(ByVal Product As Product)

#Region "Menu Button Click Events"

    ''' <summary>
    ''' Handles cmdGroup4, which shows group 5; each group handler shows its group's page 1 and
    ''' hides every other product button.
    ''' </summary>
    Private Sub UltraButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup4.Click
        _CurrentGroup = 5
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            ' An exact type test, so only MyButton instances are touched and the group, paging and
            ' cancel buttons keep their visibility.
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 5 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Handles cmdGroup1, which shows group 2.
    ''' </summary>
    Private Sub cmdGroup1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup1.Click
        _CurrentGroup = 2
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 2 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles cmdGroup2, which shows group 3.
    ''' </summary>
    Private Sub cmdGroup2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup2.Click
        _CurrentGroup = 3
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 3 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles cmdGroup3, which shows group 4.
    ''' </summary>
    Private Sub cmdGroup3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup3.Click
        _CurrentGroup = 4
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 4 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Handles cmdGroup5, which shows group 6.
    ''' </summary>
    Private Sub cmdGroup5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup5.Click
        _CurrentGroup = 6
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 6 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles cmdGroup6, which shows group 7.
    ''' </summary>
    Private Sub cmdGroup6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup6.Click
        _CurrentGroup = 7
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 7 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles cmdGroup7, which shows group 8.
    ''' </summary>
    Private Sub cmdGroup7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup7.Click
        _CurrentGroup = 8
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 8 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles cmdGroup8, which shows group 9.
    ''' </summary>
    Private Sub cmdGroup8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup8.Click
        _CurrentGroup = 9
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 9 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles cmdGroup9, which shows group 10.
    ''' </summary>
    Private Sub cmdGroup9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGroup9.Click
        _CurrentGroup = 10
        _CurrentPage = 1
        For Each ctrl As Control In Controls
            If ctrl.GetType Is GetType(MyButton) Then
                If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = 10 And CType(ctrl, MyButton).PageNumber = 1 Then
                    ctrl.Visible = True
                Else : ctrl.Visible = False
                End If
            End If
        Next
    End Sub
#End Region


    ''' <summary>
    ''' Advances one page within the current group when a later page exists, otherwise does nothing.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNextPage.Click
        ' The Hashtable returns Object, so this is a late-bound comparison; a group with no entry
        ' yields Nothing, which compares as 0, and the page does not change.
        If PageCounts(_CurrentGroup) > _CurrentPage Then
            For Each ctrl As Control In Controls
                If ctrl.GetType Is GetType(MyButton) Then
                    If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = _
                        _CurrentGroup And CType(ctrl, MyButton).PageNumber = _CurrentPage + 1 Then
                        ctrl.Visible = True
                    Else : ctrl.Visible = False
                    End If
                End If
            Next
            ' Incremented only after the loop, because the loop shows the buttons of _CurrentPage
            ' + 1.
            _CurrentPage += 1
        End If
    End Sub

    ''' <summary>
    ''' Goes back one page; on page 1 it does nothing.
    ''' </summary>
    Private Sub cmdPreviousPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreviousPage.Click
        If _CurrentPage > 1 Then
            For Each ctrl As Control In Controls
                If ctrl.GetType Is GetType(MyButton) Then
                    If CType(CType(ctrl, MyButton).DataValue, Product).GroupID = _
                        _CurrentGroup And CType(ctrl, MyButton).PageNumber = _CurrentPage - 1 Then
                        ctrl.Visible = True
                    Else : ctrl.Visible = False
                    End If
                End If
            Next
            ' Decremented only after the loop, because the loop shows the buttons of _CurrentPage
            ' - 1.
            _CurrentPage -= 1
        End If
    End Sub

    ''' <summary>
    ''' Hides the whole control; its buttons, current group and page are kept for when it is shown
    ''' again.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Visible = False
    End Sub
End Class
