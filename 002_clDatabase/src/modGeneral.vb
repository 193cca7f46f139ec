''' <summary>
''' Formats a date as M/D/Y H:M:S.mmm; only milliseconds are zero-padded, so 7 ms becomes 007.
''' </summary>
Friend Module modGeneral
  Public Function DateFormatExtended(ByVal InDate As Date) As String     

    Return _
      InDate.Month & "/" & InDate.Day & "/" & InDate.Year & _
      " " & InDate.Hour & ":" & InDate.Minute & ":" & InDate.Second & "." & InDate.Millisecond.ToString.PadLeft(3, "0"c)

  End Function

End Module
