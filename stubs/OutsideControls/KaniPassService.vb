' Stand-in for the maker's member service, which issues the passwords of frmKaniPass from the
' product ID and the password scheme. That scheme is not in this program and is not rebuilt:
' this stand-in refuses every password.
Namespace KaniPassService
    Public Module basKaniPassService
        '---------------------------------------------------------------------------------
        '   パスワード照合
        '---------------------------------------------------------------------------------
        Public Function Check_KaniPass(ByVal strProductID1 As String, ByVal strProductID2 As String,
                                       ByVal intPassHoushiki As Integer, ByVal strPassword As String) As Boolean
            Return False
        End Function
    End Module
End Namespace
