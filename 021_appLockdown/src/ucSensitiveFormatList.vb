' Manages an editable list of sensitive search fields that is stored as one semicolon-joined
' string in StoredFields. LoadFields parses that string into _FieldList, sums the field lengths
' into _TotalIDLength, rebinds the grid and raises FieldChanged. Add, edit and delete do not
' change _FieldList directly. Each builds a new string, assigns it to StoredFields and calls
' LoadFields, so the string stays the source of truth. Setting StoredFields from outside refreshes
' nothing until LoadFields is called.
Imports System.Text
Imports libLockdown

Public Class ucSensitiveFormatList
    ''' <summary>
    ''' Add is refused once the summed field lengths reach this value. For example, lengths 10, 20
    ''' and 12 total 42, so Add shows the limit message, while 10 and 20 total 30, so Add opens the
    ''' dialog.
    ''' </summary>
    Public Const MaxIDLength As Integer = 42

    Private _TotalIDLength As Integer = 0

    Public Property StoredFields As String = String.Empty

    Private _FieldList As New List(Of SensitiveSearchFormatStruct)

    Public Event FieldChanged()

    ''' <summary>
    ''' Call this after any change to StoredFields. FieldChanged is raised on every call, even when
    ''' the string did not change.
    ''' </summary>
    Public Sub LoadFields()
        Dim sField As SensitiveSearchFormatStruct

        _FieldList = modMisc.ParseSensitiveSearchFormat(StoredFields)

        ' The total is reset before summing so that repeated loads do not accumulate.
        _TotalIDLength = 0
        For Each sField In _FieldList
            _TotalIDLength += sField.Length
        Next

        BindSearchFieldGrid(_FieldList)

        RaiseEvent FieldChanged()
    End Sub

    Public ReadOnly Property TotalIDLength As Integer
        Get
            Return _TotalIDLength
        End Get
    End Property

    Private Function BindSearchFieldGrid(FieldList As List(Of SensitiveSearchFormatStruct))
        gridSearchFields.BeginUpdate()

        ' The old selection is dropped before the new list is bound, so no selection carries over
        ' from the previous list.
        If IsNothing(gridSearchFields.Selected) = False Then
            If gridSearchFields.Selected.Rows.Count > 0 Then
                gridSearchFields.Selected.Rows.Clear()
            End If
        End If

        gridSearchFields.DataSource = FieldList
        gridSearchFields.DataBind()

        gridSearchFields.EndUpdate()
    End Function

    Private Sub lblAdd_Click(sender As Object, e As EventArgs) Handles lblAdd.Click
        ' Only the current total is checked here, before the dialog opens.
        If _TotalIDLength < MaxIDLength Then
            ShowField(Nothing)
        Else
            MsgBox(String.Format("You are limited to a total character limit of {0}. You currently have {1} total characters utilized.", MaxIDLength, _TotalIDLength), MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub lblEdit_Click(sender As Object, e As EventArgs) Handles lblEdit.Click
        If gridSearchFields.Selected.Rows.Count > 0 Then
            ' The ID cell text is converted back to an integer and matched against _FieldList, so
            ' the dialog receives the list entry rather than the grid row.
            Dim sField As SensitiveSearchFormatStruct = _FieldList.Find(Function(f) f.ID = CInt(gridSearchFields.Selected.Rows(0).Cells("ID").Text))
            ShowField(sField)
        Else
            MsgBox("Select a field first.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub lblDelete_Click(sender As Object, e As EventArgs) Handles lblDelete.Click
        Dim nResponse As MsgBoxResult
        Dim sbFields As StringBuilder

        If gridSearchFields.Selected.Rows.Count > 0 Then
            nResponse = MsgBox("Delete the " & gridSearchFields.Selected.Rows(0).Cells("DisplayName").Text & " search field?", MsgBoxStyle.YesNoCancel, "Confirm Delete")
            ' Only Yes deletes; No and Cancel both leave the list unchanged.
            If nResponse = MsgBoxResult.Yes Then
                sbFields = New StringBuilder
                For Each sField As SensitiveSearchFormatStruct In _FieldList
                    If sField.ID <> gridSearchFields.Selected.Rows(0).Cells("ID").Text Then
                        ' The separator is written only between entries, so removing B from A;B;C
                        ' gives A;C, with no leading or trailing semicolon.
                        If sbFields.Length > 0 Then sbFields.Append(";")
                        sbFields.Append(modMisc.SensitiveSearchStringFromField(sField))
                    End If
                Next

                StoredFields = sbFields.ToString
                LoadFields()
            End If
        Else
            MsgBox("Select a field first.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ShowField(SearchField As SensitiveSearchFormatStruct)
        Dim bReload As Boolean = False
        Dim sNewFields As String = String.Empty
        Dim frmEdit As frmSensitiveSearchFieldEdit
        Dim nResponse As DialogResult
        Dim sNewField As SensitiveSearchFormatStruct
        Dim sbFields As StringBuilder

        ' A Nothing argument means add; otherwise the dialog edits the given field.
        If IsNothing(SearchField) = True Then
            frmEdit = New frmSensitiveSearchFieldEdit
            frmEdit.StoredField = Nothing
            frmEdit.TotalLength = _TotalIDLength
            frmEdit.FieldList = _FieldList

            nResponse = frmEdit.ShowDialog
            If nResponse = Windows.Forms.DialogResult.OK Then
                bReload = True
                sNewFields = StoredFields
                ' A separator is added only when something is already stored, so an empty string
                ' gives X and A gives A;X.
                If StoredFields.Length > 0 Then sNewFields &= ";"
                sNewField = frmEdit.StoredField
                sNewFields &= modMisc.SensitiveSearchStringFromField(sNewField)
            End If
            frmEdit.Dispose()

        Else
            frmEdit = New frmSensitiveSearchFieldEdit
            frmEdit.StoredField = SearchField
            frmEdit.TotalLength = _TotalIDLength
            frmEdit.FieldList = _FieldList

            nResponse = frmEdit.ShowDialog
            If nResponse = Windows.Forms.DialogResult.OK Then
                bReload = True
                SearchField = frmEdit.StoredField

                sbFields = New StringBuilder
                For Each sField As SensitiveSearchFormatStruct In _FieldList
                    If sbFields.Length > 0 Then sbFields.Append(";")
                    ' Entries are matched by ID, so the edited field replaces the entry with the
                    ' same ID in its original position.
                    If SearchField.ID = sField.ID Then
                        sbFields.Append(modMisc.SensitiveSearchStringFromField(SearchField))
                    Else
                        sbFields.Append(modMisc.SensitiveSearchStringFromField(sField))
                    End If
                Next

                sNewFields = sbFields.ToString
            End If
            frmEdit.Dispose()

        End If

        ' Cancelling either dialog leaves StoredFields untouched and skips the reload.
        If bReload Then
            StoredFields = sNewFields
            LoadFields()
        End If

    End Sub

    Private Sub gridSearchFields_DoubleClickRow(sender As Object, e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles gridSearchFields.DoubleClickRow
        ' Double-clicking a row behaves exactly like the Edit link; the Edit handler does not use
        ' its arguments.
        lblEdit_Click(Me, Nothing)
    End Sub
End Class
