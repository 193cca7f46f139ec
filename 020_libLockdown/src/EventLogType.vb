''' <summary>
''' Kind of an EventLogEntry. Error to FailureAudit keep the values of
''' System.Diagnostics.EventLogEntryType, which EventLogEntry passes on by number; Debug goes to
''' log4net only.
''' </summary>
Public Enum EventLogType
	[Error] = 1
	Warning = 2
	Information = 4
	SuccessAudit = 8
	FailureAudit = 16
	Debug = 32
End Enum
