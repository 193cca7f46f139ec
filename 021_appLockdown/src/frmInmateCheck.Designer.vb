<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmInmateCheck
    Inherits frmTransactionEntry

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UcCheck1 As ucCheck

    '注意:  以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.UcCheck1 = New appLockdown.ucCheck()
        Me.SuspendLayout()
        '
        'UcCheck1
        '
        Me.UcCheck1.Address1 = ""
        Me.UcCheck1.Address2 = ""
        Me.UcCheck1.Amount = CType(0, Long)
        Me.UcCheck1.BankAccount = Nothing
        Me.UcCheck1.CheckNumber = CType(0, Long)
        Me.UcCheck1.City = ""
        Me.UcCheck1.Comment = ""
        Me.UcCheck1.DamagedCheckMode = False
        Me.UcCheck1.Entity = Nothing
        Me.UcCheck1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcCheck1.IgnoreDebt = False
        Me.UcCheck1.IsBondRefund = False
        Me.UcCheck1.Location = New System.Drawing.Point(10, 55)
        Me.UcCheck1.Name = "UcCheck1"
        Me.UcCheck1.PayTo = ""
        Me.UcCheck1.PrintAccountInfo = False
        Me.UcCheck1.PrintAccountInfoVisable = False
        Me.UcCheck1.PrintAddress = False
        Me.UcCheck1.PrintAddressVisible = False
        Me.UcCheck1.PrintCheck = False
        Me.UcCheck1.PrintCheckVisable = True
        Me.UcCheck1.ReleaseMode = False
        Me.UcCheck1.ShowWindowReceiptOption = False
        Me.UcCheck1.Size = New System.Drawing.Size(700, 281)
        Me.UcCheck1.SkipValidation = False
        Me.UcCheck1.State = ""
        Me.UcCheck1.TabIndex = 1
        Me.UcCheck1.WindowReceipt = False
        Me.UcCheck1.ZipCode = ""
        '
        'frmInmateCheck
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(720, 518)
        Me.Controls.Add(Me.UcCheck1)
        Me.Name = "frmInmateCheck"
        Me.Text = "Write Check"
        Me.Controls.SetChildIndex(Me.UcCheck1, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
