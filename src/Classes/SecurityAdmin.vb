Namespace Passwordstate

    Public Class SecurityAdmin

        ''' <summary>True when roleName is, whole, one of the signed-in user's roles.</summary>
        Public Shared Function QueryIfSecurityAdminRole(roleName As String, roles As String()) As Boolean
            Return roles IsNot Nothing AndAlso Array.IndexOf(roles, roleName) >= 0
        End Function

        ''' <summary>The signed-in user's stored section states: columns Node and Expanded.</summary>
        Public Shared Function QueryAdminTreeViewStatus() As DataTable
            Return Query("SELECT node AS ""Node"", expanded AS ""Expanded"" FROM admintreeviewstatus WHERE userid = @p0", UserID())
        End Function

        Public Shared Sub UpdateTreeViewExpandStatus(node As Integer, expanded As Boolean)
            Query("INSERT INTO admintreeviewstatus (userid, node, expanded) VALUES (@p0, @p1, @p2) " &
                  "ON CONFLICT (userid, node) DO UPDATE SET expanded = @p2", UserID(), node, expanded)
        End Sub

    End Class

End Namespace
