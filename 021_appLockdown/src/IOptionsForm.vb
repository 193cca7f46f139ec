''' <summary>
''' The options dialogs (frmUserOptions, frmAdminOptions): they raise OptionsLoaded once their
''' Load has filled the controls. Form1.ShowUserOptionsForm opens the one asked for.
''' </summary>
Public Interface IOptionsForm

    Enum UserOptionsTypeEnum
        UserOptions
        AdminOptions
    End Enum

    Event OptionsLoaded()

End Interface
