Partial Public Class GTLVACIPhoneTime
    ''' <summary>
    ''' Result codes of the deposit (GD_), inmate change (IPC_) and inmate add (IPA_) calls. They
    ''' follow GTLVACICompletionCodes: 0 OK, 1 invalid format, 2 system error, 3 other.
    ''' </summary>
    Public Enum IPResult
        GD_OK = 0
        GD_INVALID_FMT = 1
        GD_SYS_ERR = 2
        GD_OTHER = 3
        IPC_OK = 0
        IPC_INVALID_FMT = 1
        IPC_SYS_ERR = 2
        IPC_OTHER = 3
        IPA_OK = 0
        IPA_INVALID_FMT = 1
        IPA_SYS_ERR = 2
        IPA_OTHER = 3
    End Enum
End Class
