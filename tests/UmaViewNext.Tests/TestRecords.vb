Imports System.Text

''' <summary>Test data: JV-Data records built at byte positions of the layouts.</summary>
Public Module TestRecords

    ''' <summary>A record of VintLen bytes: spaces, with each value placed at its 1-based byte position.</summary>
    Public ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)

    Public Function Rec(ByVal VintLen As Integer, ByVal ParamArray VobjParts() As Object) As String
        Dim bytRec() As Byte = Enumerable.Repeat(CByte(32), VintLen).ToArray
        Put(bytRec, VobjParts)
        Return SJIS.GetString(bytRec)
    End Function

    ''' <summary>Puts the values at their (1-based) byte positions of the record.</summary>
    Public Sub Put(ByVal RbytRec() As Byte, ByVal ParamArray VobjParts() As Object)
        For i As Integer = 0 To VobjParts.Length - 1 Step 2
            SJIS.GetBytes(CStr(VobjParts(i + 1))).CopyTo(RbytRec, CInt(VobjParts(i)) - 1)
        Next
    End Sub

End Module
