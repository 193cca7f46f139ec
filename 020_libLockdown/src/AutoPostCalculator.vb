''' <summary>
''' Decides whether a scheduled posting is due for one facility, and creates it. IsValidForPost
''' compares the facility's most recent posting and the configured weekday and time with the check
''' date, then vetoes the post if any incomplete Collect posting exists. CreatePosting uses that
''' result or a one-time force flag from user options.
''' </summary>
Public Class AutoPostCalculator

    Private _PostingDay As DayOfWeek
    Private _PostingTime As TimeSpan
    Private _Facility As Facility
    Private _Type As Posting.Types

    Public Sub New(ByVal PostingDay As DayOfWeek, ByVal PostingTime As TimeSpan, ByVal Facility As Facility, ByVal Type As Posting.Types)

        _PostingDay = PostingDay
        _PostingTime = PostingTime
        _Facility = Facility
        _Type = Type

    End Sub

    Public ReadOnly Property PostingDay As DayOfWeek
        Get
            Return _PostingDay
        End Get
    End Property

    ''' <summary>
    ''' The first item found is taken as the last posting. A posting started on or after the posting
    ''' date blocks the post. When the posting date is the check date itself, a 06:00 posting time
    ''' rejects a 05:30 check and allows a 07:00 one.
    ''' </summary>
    Public Function IsValidForPost(ByVal CheckDate As Date) As Boolean
        Dim PostingDate As Date = MostRecentDay(CheckDate, Me._PostingDay) ' get most recent posting day
        Dim RecentPostings As New PostingList()
        Dim InCompletePostings As New PostingList()
        Dim LastPosting As Posting
        Dim LastPostingDate As Date = #1/1/1900#

        RecentPostings.DBFind(True, PostingList.DBFindEnum.MostRecentByFacilityIdAndType, Me._Facility.FacilityID, Me._Type)

        If RecentPostings.Count > 0 Then
            LastPosting = RecentPostings.Item(0)
            LastPostingDate = LastPosting.DateStarted
        End If

        ' first check - last posting date
        If LastPostingDate >= PostingDate Then
            IsValidForPost = False
        Else
            ' next check - posting time - do this only if the posting day is today
            If PostingDate.Date = CheckDate.Date Then
                If Me._PostingTime > CheckDate.TimeOfDay Then
                    IsValidForPost = False
                Else
                    IsValidForPost = True
                End If
            Else
                IsValidForPost = True
            End If
        End If

        'yet another check. Has a posting already started?
        InCompletePostings.DBFind(True, PostingList.DBFindEnum.AllIncompleteByFacilityIDAndType, Me._Facility.FacilityID, Posting.Types.Collect)
        ' Runs after the other checks and overrides them, so any incomplete Collect posting for
        ' the facility blocks the post.
        If InCompletePostings.Count > 0 Then
            IsValidForPost = False
            EventLogEntry(Me.GetType, "Posting not started because another posting is in progress.", EventLogType.Information)
        End If
    End Function

    Public Function CreatePosting(ByVal PostDate As Date) As Posting
        Dim NewPosting As Posting = Nothing
        ' The force flag bypasses every check and is cleared once a posting is created; if neither
        ' applies, Nothing is returned.
        If Me.IsValidForPost(PostDate) OrElse GlobalSettings.UserOptions.ForceCollectPosting Then
            NewPosting = Posting.NewPosting(Nothing, Guid.NewGuid(), Me._Facility.FacilityID, PostDate, Me._Type)
            GlobalSettings.UserOptions.ForceCollectPosting = False
        End If
        Return NewPosting
    End Function

End Class
