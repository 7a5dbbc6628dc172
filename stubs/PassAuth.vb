' Stand-in for the outside pass verification, which can't be had here. It always refuses: no pass
' is accepted, so a user is never registered through it.
Namespace Global.PassAuth
    Public Class PassAuthClient
        Public Shared Function Verify(ByVal strPass As String, ByVal strProductID1 As String, _
                                      ByVal strProductID2 As String, ByVal intPassHoushiki As Integer) As Boolean
            Verify = False
        End Function
    End Class
End Namespace
