Namespace Passwordstate

    Public Class SessionRecording

        ''' <summary>Marks the signed-in user's in-progress remote session recordings as ended now.</summary>
        Public Shared Sub EndAllInProgressSessionRecordingsForUser()
            Query("UPDATE sessionrecordings SET inprogress = false, endtime = now() WHERE userid = @p0 AND inprogress", UserID())
        End Sub

    End Class

End Namespace
