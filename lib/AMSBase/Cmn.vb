Imports System.Text

Namespace AMSBase

    ''' <summary>
    ''' Common helpers of the AMS libraries: tolerant conversions, Shift_JIS byte lengths and the
    ''' log.
    ''' </summary>
    Public Module Cmn

        Public ErrMsgDispFlag As Boolean
        Public MemoryDispFlag As Boolean
        Public DebugModeFlag As Boolean
        Public clsLog As AMSLog.AMSLog

        Friend ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)

        ''' <summary>Converts to Decimal; Nothing, DBNull, blanks and non-numbers give 0.</summary>
        Public Function GfnCDec(ByVal VobjValue As Object) As Decimal
            Dim decValue As Decimal
            If VobjValue Is Nothing OrElse IsDBNull(VobjValue) Then Return 0D
            If Decimal.TryParse(VobjValue.ToString.Trim, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, decValue) Then Return decValue
            Return 0D
        End Function

        ''' <summary>Converts to Integer (rounding like CInt); values that are no number give 0.</summary>
        Public Function GfnCInt(ByVal VobjValue As Object) As Integer
            Dim decValue As Decimal = GfnCDec(VobjValue)
            If decValue > Integer.MaxValue OrElse decValue < Integer.MinValue Then Return 0
            Return CInt(decValue)
        End Function

        ''' <summary>Converts to String; Nothing and DBNull give "".</summary>
        Public Function GfnCStr(ByVal VobjValue As Object) As String
            If VobjValue Is Nothing OrElse IsDBNull(VobjValue) Then Return ""
            Return VobjValue.ToString
        End Function

        ''' <summary>Length in Shift_JIS bytes.</summary>
        Public Function GfnLenB(ByVal VstrValue As String) As Integer
            If VstrValue Is Nothing Then Return 0
            Return SJIS.GetByteCount(VstrValue)
        End Function

        ''' <summary>The leading characters that fit in VintLen Shift_JIS bytes.</summary>
        Public Function GfnLeftB(ByVal VstrValue As String, ByVal VintLen As Integer) As String
            If VstrValue Is Nothing Then Return ""
            Dim intBytes As Integer = 0
            Dim intPos As Integer = 0
            Do While intPos < VstrValue.Length
                Dim intChar As Integer = SJIS.GetByteCount(VstrValue.Substring(intPos, 1))
                If intBytes + intChar > VintLen Then Exit Do
                intBytes += intChar
                intPos += 1
            Loop
            Return VstrValue.Substring(0, intPos)
        End Function

        ''' <summary>The trailing characters that fit in VintLen Shift_JIS bytes.</summary>
        Public Function GfnRightB(ByVal VstrValue As String, ByVal VintLen As Integer) As String
            If VstrValue Is Nothing Then Return ""
            Dim intBytes As Integer = 0
            Dim intPos As Integer = VstrValue.Length
            Do While intPos > 0
                Dim intChar As Integer = SJIS.GetByteCount(VstrValue.Substring(intPos - 1, 1))
                If intBytes + intChar > VintLen Then Exit Do
                intBytes += intChar
                intPos -= 1
            Loop
            Return VstrValue.Substring(intPos)
        End Function

        Public Sub GsbOutputLogError(ByVal VstrMessage As String)
            If clsLog IsNot Nothing Then clsLog.sbWrite("ERROR", VstrMessage)
        End Sub

        Public Sub GsbOutputLogDebug(ByVal VstrMessage As String)
            If clsLog IsNot Nothing Then clsLog.sbWrite("DEBUG", VstrMessage)
        End Sub

    End Module

End Namespace
