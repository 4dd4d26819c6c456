' Stand-in for the fingerprint matcher SDK, which no package registry serves. It holds only
' what the reader library calls. Two templates match when the share of their equal bytes
' reaches a threshold that rises with SecurityLevel.

''' <summary>
''' Status of a matcher call.
''' </summary>
Public Enum UFM_STATUS
    OK = 0
End Enum

Public Class UFMatcher
    ''' <summary>
    ''' 1 to 7. Level 1 accepts 40 % equal bytes, each level 10 % more, level 7 only equal
    ''' templates.
    ''' </summary>
    Public Property SecurityLevel As Integer = 4
    ''' <summary>
    ''' Compares every second byte only.
    ''' </summary>
    Public Property FastMode As Boolean = True

    Public Function Verify(ByVal Template1() As Byte, ByVal Template1Size As Integer, ByVal Template2() As Byte, ByVal Template2Size As Integer, ByRef VerifySucceed As Boolean) As UFM_STATUS
        VerifySucceed = Accepts(Template1, Template1Size, Template2, Template2Size)
        Return UFM_STATUS.OK
    End Function

    ''' <summary>
    ''' MatchIndex is the first of Template2Num templates that matches Template1, or -1 when none
    ''' does before Timeout ms have passed.
    ''' </summary>
    Public Function Identify(ByVal Template1() As Byte, ByVal Template1Size As Integer, ByVal Template2Array As Byte()(), ByVal Template2SizeArray() As Integer, ByVal Template2Num As Integer, ByVal Timeout As Integer, ByRef MatchIndex As Integer) As UFM_STATUS
        Dim deadline As DateTime = Now.AddMilliseconds(Timeout)
        MatchIndex = -1
        For i As Integer = 0 To Template2Num - 1
            If Now > deadline Then Exit For
            If Accepts(Template1, Template1Size, Template2Array(i), Template2SizeArray(i)) Then
                MatchIndex = i
                Exit For
            End If
        Next
        Return UFM_STATUS.OK
    End Function

    Private Function Accepts(ByVal Template1() As Byte, ByVal Template1Size As Integer, ByVal Template2() As Byte, ByVal Template2Size As Integer) As Boolean
        Dim compared As Integer = 0
        Dim equal As Integer = 0
        For i As Integer = 0 To Math.Min(Template1Size, Template2Size) - 1 Step If(FastMode, 2, 1)
            compared += 1
            If Template1(i) = Template2(i) Then equal += 1
        Next
        Return compared > 0 AndAlso equal * 10 >= compared * (SecurityLevel + 3)
    End Function
End Class
