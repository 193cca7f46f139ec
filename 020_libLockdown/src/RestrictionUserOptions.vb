''' <summary>
''' Values the user options restrict settings to.
''' </summary>
Public Class RestrictionUserOptions

    ''' <summary>
    ''' Minimum passcode values (UserOptions.MinimumPasscode): the smallest passcode of the length.
    ''' </summary>
    Public Enum PasscodeReference
        Level4Passcode = 1000
        Level4SecurePasscode = 1001
        Level6SecurePasscode = 100000
    End Enum

End Class
