' Lets the user reset resident PINs in one of two modes and records the changes. On load, the
' passcode settings come from the user options and Standard mode is selected; changing the mode
' enables only the check boxes that mode uses. The reset button passes those check boxes and a
' shared list to the chosen reset routine. If the list is non-empty, it is written to a
' timestamped CSV in the local shared folder and can be shown as a PIN report.
Imports System.ComponentModel
Imports System.IO
Imports libLockdown
Imports libLockdown.PINResetExport
Imports Infragistics.Win

Public Class frmResetPINs

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        'Set the application icon for this form.
        Me.Icon = My.Resources.LockIcon

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Form Events"

    Private Sub frmResetPINs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        nmMinimumPasscode.Value = GlobalSettings.UserOptions.MinimumPasscode()
        nmPasscodeLength.Value = GlobalSettings.UserOptions.PasscodeLength()
        'Force standard mode on first loading.
        For Each item As ValueListItem In cmbPINResetMode.Items
            If item.DisplayText = "Standard" Then
                cmbPINResetMode.SelectedItem = item
                Exit For
            End If
        Next
    End Sub

#End Region

#Region "Buttons"

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click

        Dim changedPINs = New List(Of PINResetExportInfo)
        ' Close stays disabled while the reset, export and report run, so the form cannot be
        ' closed mid-run; it is re-enabled at the end.
        cmdClose.Enabled = False
        modWait.ProgressBarWaitIndefinite("Resetting PINs")

        Select Case cmbPINResetMode.SelectedItem.DisplayText
            Case "Standard"
                'Perform a passcode reset.
                ResetAllResidentPasscodes(chkResetBelowMinimum.Checked, chkOnlyReset0PINs.Checked, chkSetInactiveTo0.Checked, chkForceRandom.Checked, changedPINs)

            Case "Last PIN"
                'Reset pins to last PIN used.
                ResetPINsToLastUsed(chkRandomIfNoLast.Checked, chkLastPINUsedLength.Checked, chkSetInactiveTo0.Checked, changedPINs)
        End Select

        ' When no PIN changed, nothing is exported or reported, but the completion message still
        ' appears.
        If changedPINs.Count > 0 Then
            'Export changed PIN reset changes.
            Dim export As PINResetExport
            export = New PINResetExport
            Dim di As DirectoryInfo = New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SharedFolderLocal, "PINResets"))
            If Not di.Exists Then
                di.Create()
            End If
            ' The timestamp goes down to milliseconds (month, day, year, hour, minute, second,
            ' millisecond), so separate runs get separate file names.
            export.FileName = Path.Combine(di.FullName, "PINReset_" & modMisc.DateNow.ToString("MMddyyyyHHmmssfff") & ".csv")
            export.Export(changedPINs)

            'Print the associated report.
            If chkExportChangedPINs.Checked Then

                Dim flPIN As New FinancialEntityList
                Dim idListStr As New System.Text.StringBuilder
                idListStr.Append("('")
                ' First cannot fail here because this block only runs when the list has at least
                ' one entry.
                idListStr.Append(changedPINs.First.ResidentID)
                idListStr.Append("'")
                For Each pin In changedPINs
                    idListStr.Append(",'")
                    idListStr.Append(pin.ResidentID)
                    idListStr.Append("'")
                Next
                idListStr.Append(")")

                ' The parenthesised, quoted, comma-separated ID string is the filter for the
                ' EntityIDList lookup that supplies the report.
                flPIN.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, idListStr.ToString())


                'Print PIN report
                ChooseAndRunPinReport(ViewPrintEnum.View, flPIN)

            End If

        End If

        CloseWait()
        MsgBox("All passcodes for active residents have been reset.")
        cmdClose.Enabled = True


    End Sub

    Private Sub cmbPINResetMode_SelectionChanged(sender As Object, e As EventArgs) Handles cmbPINResetMode.SelectionChanged
        ' Any text other than "Last PIN", including "Standard", enables the Standard options;
        ' chkSetInactiveTo0 is used by both modes and stays enabled.
        Select Case cmbPINResetMode.SelectedItem.DisplayText
            Case "Last PIN"
                chkRandomIfNoLast.Enabled = True
                chkLastPINUsedLength.Enabled = True
                chkResetBelowMinimum.Enabled = False
                chkOnlyReset0PINs.Enabled = False
                chkForceRandom.Enabled = False

            Case Else
                chkRandomIfNoLast.Enabled = False
                chkLastPINUsedLength.Enabled = False
                chkResetBelowMinimum.Enabled = True
                chkOnlyReset0PINs.Enabled = True
                chkForceRandom.Enabled = True

        End Select

    End Sub

#End Region

End Class
