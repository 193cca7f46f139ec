''' <summary>
''' Holds the program's main window for the screens and dialogs that reach it without a
''' reference of their own. modStartup.Main sets the one of the running mode; callers read it
''' through the class or through an instance.
''' </summary>
Public Class TFGlobals

    Public Shared MainForm As Form1
    Public Shared MainKioskForm As frmKioskMain
    Public Shared MainVerifyForm As frmVerifyKioskMain
    Public Shared MainJobAssignForm As frmJobAssignmentKioskMain

End Class
