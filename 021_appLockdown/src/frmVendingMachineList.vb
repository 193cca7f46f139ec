' Passes the form's Customer to the embedded machine-list control and has it load machines when
' the form loads.
Option Explicit On
Imports libLockdown

Public Class frmVendingMachineList


#Region "  Properties  "
    ''' <summary>
    ''' Stays Nothing unless set before the form loads, since Load reads it only once.
    ''' </summary>
    Public Property Customer As FinancialEntity = Nothing

#End Region


#Region "  Form Handlers  "

    Private Sub frmVendingMachineList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UcVendingMachineList1.Customer = Me.Customer
        UcVendingMachineList1.LoadMachines(True)
    End Sub

#End Region

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
