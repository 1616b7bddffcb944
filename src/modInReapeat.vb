''' <summary>
''' Tells whether a yyyyMMdd date is in the space-separated holiday list, which is read once from
''' settings.
''' </summary>
Module modInReapeat

    Private ReadOnly Holidays() As String = Split(New My.MySettings().InRepeat_Holidays, " ")

    '''공휴일이면 True (ymd: yyyyMMdd)
    Public Function gonghyuSeek(ByVal ymd As String) As Boolean
        Return Holidays.Contains(ymd)
    End Function

End Module
