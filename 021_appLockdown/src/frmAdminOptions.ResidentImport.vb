' Runs a resident import from the admin options form by choosing one converter class from the
' value selected in the conversion-format combo box. Most branches read the path from the resident
' import text box, set FileName on a new converter, and can look up a debt fund by name with
' FinancialEntityList.DBFind and hand over its first match. They then call Import and report the
' result in a message box. Branches differ in whether a fund is ignored, optional after a
' Yes/No/Cancel confirmation, or required, and in whether Import runs inside a Try. A second
' handler fills the debt import file box from a file dialog.
Imports Infragistics.Win.UltraWinEditors
Imports libLockdown
Imports System.IO

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

#Region "Properties"

#End Region

#Region "FiresEvents"

    ''' <summary>
    ''' Each If or ElseIf reads cmbConversionFormat.SelectedItem.DataValue again and compares it to
    ''' one ConversionTypeEnum member, and only the first match runs. GoldenEagle, CCW and Canteen
    ''' are handled before the file existence check, so they run even when the path box names no
    ''' existing file.
    ''' </summary>
    Private Sub cmdImportResidents_Click(sender As System.Object, e As System.EventArgs) Handles cmdImportResidents.Click
        ' InitialEagleImport is never given a FileName here, so the path text box has no effect on
        ' this format.
        If cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.GoldenEagle Then
            Dim f As New FinancialEntityList
            ' DBFind runs only when a fund is picked, so with no selection the list stays empty,
            ' Count is 0, and DebtFund is never assigned below.
            If Not cmbImportDebtFund.SelectedItem Is Nothing Then
                f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
            End If
            Dim g As New InitialEagleImport
            If f.Count > 0 Then
                ' Only the first entity returned by the name lookup is used, even if several share
                ' the name.
                g.DebtFund = f.Item(0)
            End If
            ' Button2 (No) is the default, so pressing Enter declines. The import runs only on an
            ' explicit Yes, and No and Cancel both leave without importing.
            If g.DebtFund Is Nothing Then
                If MessageBox.Show("This will pull in residents WITHOUT debt.  Are you sure?", "Confirm Import", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    g.Import()
                    MessageBox.Show("Import Complete", "Import Complete")
                End If
            Else
                ' When a fund was found, Import runs with no Try and no completion message, so any
                ' exception leaves this handler.
                g.Import()
            End If

        ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.CCW Then
            ' CCW repeats the GoldenEagle fund logic, but its converter also needs the raw path
            ' from the text box, which is passed unchecked.
            Dim f As New FinancialEntityList
            If Not cmbImportDebtFund.SelectedItem Is Nothing Then
                f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
            End If
            Dim g As New CCWImport
            g.FileName = txtResidentImportFile.Text
            If f.Count > 0 Then
                g.DebtFund = f.Item(0)
            End If
            If g.DebtFund Is Nothing Then
                If MessageBox.Show("This will pull in residents WITHOUT debt.  Are you sure?", "Confirm Import", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    g.Import()
                    MessageBox.Show("Import Complete", "Import Complete")
                End If
            Else
                g.Import()
            End If
        ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Canteen Then
            ' Canteen takes neither a file nor a fund, and the string returned by Import is
            ' appended under the completion text.
            Dim f As New CanteenImport
            Dim s As String = f.Import
            MessageBox.Show("Import Complete" & Environment.NewLine & s)
        Else
            ' Every format in this Else block needs an existing file, and the one path is reused
            ' by every branch in it.
            Dim kFile As String = txtResidentImportFile.Text
            Dim kInfo As New FileInfo(kFile)

            ' FileInfo.Exists is false for a missing path and also for a path that names a
            ' directory, and both end in the message at the bottom.
            If kInfo.Exists Then

                ' This is the basic pattern that most later branches copy: set FileName, call
                ' Import inside Try, then show either a success box or the exception Message.
                If cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.AlriVo Then

                    ' The plain AlriVo import leaves BananceIsDebt and UseAddress unset, unlike
                    ' the CustomLANDAVEL1 branch below, which uses the same class.
                    Dim resConv As New AlriVoResidentImport
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                    End Try

                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Calrevel Then

                    Dim resConv As New clCalrevelResidentConversion
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                    End Try

                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.SmartSoftware Then

                    Dim resConv As New SmartResidentIO
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.CoffeeXLS Then

                    Dim resConv As New CoffeeResidents
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Generic Then
                    Dim resConv As New GenericExcelImport
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)
                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Generic2 Then
                    Dim resConv As New LockdownGenericLANDAVELConversion
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)
                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.CyrelorFilePrint Then
                    Dim resConv As New CyrelorFilePrintResidents
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)
                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Tiger Then
                    Dim resConv As New TigerResidentImport
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)
                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.PelteVia Then
                    Dim resConv As New PelteViaResidentConversion
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)
                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.ILEADS Then
                    Dim resConv As New ILEADSBalanceConversion
                    resConv.FileName = kFile
                    Try
                        resConv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        ' Unlike the other branches, ILEADS shows ex8.ToString, so the error box
                        ' also carries the exception type and stack trace, not only the message.
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.ToString, MsgBoxStyle.Critical)

                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Cactas Then
                    ' Cactas imports only when doImport ends up True, which takes either a
                    ' resolved fund or a Yes to the warning about negative balances.
                    Dim resConv As New clSouthernCashlessResidents
                    resConv.FileName = kFile
                    Dim doImport As Boolean = False
                    ' Here, SelectedIndex < 0 means no fund is selected, which is the same
                    ' condition the earlier branches test with SelectedItem Is Nothing.
                    If cmbImportDebtFund.SelectedIndex < 0 Then
                        If MessageBox.Show("Unless you specify a debt fund, all negative balances will be thrown away.  Are you sure?", "Lockdown", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            doImport = True
                        End If
                    Else
                        ' A fund can be selected yet not be found by name. In that case Count is 0
                        ' and the user gets the same warning as when no fund is selected.
                        Dim f As New FinancialEntityList
                        f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
                        If f.Count > 0 Then
                            resConv.DebtFund = f.Item(0)
                            doImport = True
                        ElseIf MessageBox.Show("Unless you specify a debt fund, all negative balances will be thrown away.  Are you sure?", "Lockdown", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            doImport = True
                        End If
                    End If
                    If doImport Then
                        Try
                            resConv.Import()
                            MsgBox("Resident import complete.", MsgBoxStyle.Information)

                        Catch ex8 As Exception
                            MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                        End Try
                    End If
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.CustomLANDAVEL1 Then
                    Dim resConv As New AlriVoResidentImport
                    resConv.FileName = kFile
                    ' CustomLANDAVEL1 reuses the AlriVo importer but treats the balance as debt and
                    ' reads the address. That is why a fund is required below.
                    resConv.BananceIsDebt = True
                    resConv.UseAddress = True
                    ' The Yes/No/Cancel result is not read, so whatever button is pressed, this
                    ' branch ends without importing until a fund is chosen.
                    If cmbImportDebtFund.SelectedIndex < 0 Then
                        MessageBox.Show("This resident import imports the balance as debt.  It requires a debt fund to be selected", "Lockdown", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    Else
                        Dim f As New FinancialEntityList
                        f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
                        ' Resolving the fund sits inside the Try, so a failed lookup is shown
                        ' through the same "ERROR IMPORTING" box as a failed import.
                        Try
                            resConv.DebtFund = f.Item(0)
                            resConv.Import()
                            MsgBox("Resident import complete.", MsgBoxStyle.Information)

                        Catch ex8 As Exception
                            MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                        End Try
                    End If

                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.EDOC Then
                    Dim resConv As New EDOCResidentImport
                    resConv.FileName = kFile
                    ' EDOC turns on balance import and then applies the same fund confirmation
                    ' gate as the Cactas branch.
                    resConv.ImportBalance = True
                    Dim doImport As Boolean = False
                    If cmbImportDebtFund.SelectedIndex < 0 Then
                        If MessageBox.Show("Unless you specify a debt fund, all negative balances will be thrown away.  Are you sure?", "Lockdown", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            doImport = True
                        End If
                    Else
                        Dim f As New FinancialEntityList
                        f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
                        If f.Count > 0 Then
                            resConv.DebtFund = f.Item(0)
                            doImport = True
                        ElseIf MessageBox.Show("Unless you specify a debt fund, all negative balances will be thrown away.  Are you sure?", "Lockdown", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            doImport = True
                        End If
                    End If
                    If doImport Then
                        Try
                            resConv.Import()
                            MsgBox("Resident import complete.", MsgBoxStyle.Information)

                        Catch ex8 As Exception
                            MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                        End Try
                    End If
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.EvtaTix Then
                    ' EvtaTix takes its fund through a Fund property, not DebtFund, and shows no
                    ' completion message after a successful Import.
                    Dim resConv As New EvtaTixFilePrintResidents
                    resConv.FileName = kFile
                    Try
                        ' A fund is mandatory here, and the notice shown when it is missing gives
                        ' no choice that leads to an import.
                        If cmbImportDebtFund.SelectedIndex < 0 Then
                            MessageBox.Show("You must specify a debt fund.", "Lockdown", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                        Else
                            Dim f As New FinancialEntityList
                            f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
                            resConv.Fund = f.Item(0)
                            resConv.Import()
                        End If

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                    End Try
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.NorthernAccess Then

                    ' NorthernAccess treats the fund as mandatory, so Exit Sub leaves the whole
                    ' handler before Import when the lookup finds nothing.
                    Dim f As New FinancialEntityList
                    If Not cmbImportDebtFund.SelectedItem Is Nothing Then
                        f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
                    End If
                    Dim g As New NorthernAccess
                    g.FileName = txtResidentImportFile.Text
                    If f.Count > 0 Then
                        g.DebtFund = f.Item(0)
                    Else
                        MessageBox.Show("A debt fund is required for this conversion.", "Debt Fund Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    ' Import is not wrapped in a Try here, so its exceptions leave the handler and
                    ' the completion box is skipped.
                    g.Import()
                    MessageBox.Show("Import Complete", "Import Complete")
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Portage Then

                    ' Portage follows the NorthernAccess steps exactly: a fund is mandatory, it is
                    ' found by name, and Import runs without a Try.
                    Dim f As New FinancialEntityList
                    If Not cmbImportDebtFund.SelectedItem Is Nothing Then
                        f.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, cmbImportDebtFund.SelectedItem.DataValue, True)
                    End If
                    Dim g As New PortageInterface
                    g.FileName = txtResidentImportFile.Text
                    If f.Count > 0 Then
                        g.DebtFund = f.Item(0)
                    Else
                        MessageBox.Show("A debt fund is required for this conversion.", "Debt Fund Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    g.Import()
                    MessageBox.Show("Import Complete", "Import Complete")
                ElseIf cmbConversionFormat.SelectedItem.DataValue = ConversionTypeEnum.Meldarel Then

                    ' Meldarel reads the balance file with the basic pattern and takes no debt
                    ' fund.
                    Dim conv As New MeldarelBalanceConversion
                    conv.FileName = kFile
                    Try
                        conv.Import()
                        MsgBox("Resident import complete.", MsgBoxStyle.Information)

                    Catch ex8 As Exception
                        MsgBox("ERROR IMPORTING" & vbCrLf & ex8.Message, MsgBoxStyle.Critical)

                    End Try

                End If
            Else
                ' The message includes the path exactly as typed, so the user can see which file
                ' name was not found.
                MsgBox("File: " & kFile & " does not exist.", MsgBoxStyle.Exclamation)
            End If

        End If
    End Sub

    ''' <summary>
    ''' This fills only txtImportDebtFile, which the resident import handler above never reads. The
    ''' dialog starts in C:\.
    ''' </summary>
    Private Sub cmdImportDebtFileSelect_Click(sender As System.Object, e As System.EventArgs) Handles cmdImportDebtFileSelect.Click
        Dim k As String = OpenFileDialogPath("Select the debt import file you wish to use.", "C:\", False)
        ' When the helper returns an empty path, the box is cleared, not left holding the earlier
        ' choice.
        If k <> "" Then
            txtImportDebtFile.Text = k
        Else
            txtImportDebtFile.Text = ""
        End If
    End Sub

#End Region

End Class
