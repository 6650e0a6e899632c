Imports System.Text

''' <summary>Test data: JV-Data records built at byte positions of the layouts.</summary>
Public Module TestRecords

    ''' <summary>A record of VintLen bytes: spaces, with each value placed at its 1-based byte position.</summary>
    Public Function Rec(ByVal VintLen As Integer, ByVal ParamArray VobjParts() As Object) As String
        Dim SJIS As Encoding = Encoding.GetEncoding(932)
        Dim bytRec() As Byte = Enumerable.Repeat(CByte(32), VintLen).ToArray
        For i As Integer = 0 To VobjParts.Length - 1 Step 2
            Dim bytValue() As Byte = SJIS.GetBytes(CStr(VobjParts(i + 1)))
            Array.Copy(bytValue, 0, bytRec, CInt(VobjParts(i)) - 1, bytValue.Length)
        Next
        Return SJIS.GetString(bytRec)
    End Function

End Module
