Option Strict Off
Option Explicit On

''' <summary>
''' Module members are reachable across the namespace without qualification.
''' </summary>
Module basKeika_Search_ORCA
    Function Get_Sys() As Integer

    End Function

    Function Put_Sys() As Integer

    End Function
End Module
