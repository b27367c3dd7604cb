' Stand-in for the maker's licence service, which checks a registration code for a product ID.
' That service can't be had here, so this stand-in always refuses: no code registers the program.
' It is compiled into the program (src/BeltaDor.vbproj) and called by frmKaniPass.
Public Class PassService

    Public Shared Function Check_Pass(ByVal strProductID As String, ByVal strPass As String) As Boolean
        Return False
    End Function

End Class
