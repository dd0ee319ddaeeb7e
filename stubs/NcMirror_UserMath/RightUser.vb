' STAND-IN: NcMirror_UserMath.dll is the maker's licence library and can't be had. This stand-in
' holds only the members UserCheckRight calls, and it always refuses: Ask answers no challenge,
' so the licence check stops at its first step. Nothing here can make the check pass.
Public Class RightUser

    ''' <summary>Answers a challenge string. The stand-in knows no answer.</summary>
    Public Function Ask(ByVal request As String) As String
        Return ""
    End Function

    ''' <summary>Names the program the licence is for. The stand-in names none.</summary>
    Public Function PrName(ByVal question As String) As String
        Return ""
    End Function

    Public ReadOnly Property CustomerName As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property MachineName As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>Gives the licensed adapter's codes. The stand-in licenses no adapter.</summary>
    Public Sub User(ByVal question As String, ByRef code1 As String, ByRef code2 As String)
        code1 = ""
        code2 = ""
    End Sub
End Class
