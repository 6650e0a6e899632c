''' <summary>
''' Checks that AmsPrint draws a layout onto a page and reports print failures. The layout text
''' splits into one page line and several item lines. DataTables keyed by ControlName give each item
''' its text and its font, fill and line colours, and BitmapData gives pictures by item name.
''' DrawPage renders onto a 300 by 300 bitmap at 4 pixels per millimetre, so each item's position in
''' millimetres maps to known pixels that colour counts then test. PrintOut on a printer name that
''' does not exist must leave ErrCode non-zero and ErrMessage filled, without an exception reaching
''' the test.
''' </summary>
Public Class AmsPrintTests

    ''' <summary>
    ''' Takes name/data pairs in turn; an odd count fails on the missing data item.
    ''' </summary>
    Private Shared Function Table(ParamArray strPairs() As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ControlName")
        dt.Columns.Add("Data")
        For i As Integer = 0 To strPairs.Length - 1 Step 2
            dt.Rows.Add(strPairs(i), strPairs(i + 1))
        Next
        Return dt
    End Function

    ''' <summary>The layout as frmSBH0020 passes it: resource text split on CR, first line the page.</summary>
    Private Shared Function NewPrint(ByVal strLayout As String) As AmsPrint.AmsPrint
        ' Only CR is split on, so after LF becomes CRLF every item line keeps a leading LF.
        ' Skip(1) then drops the page line, and empty pieces are removed.
        Dim strAry() As String = strLayout.Replace(vbLf, vbCrLf).Split(Chr(13))
        Dim ap As New AmsPrint.AmsPrint
        ap.PrintFormatPageInfo = strAry(0)
        ap.PrintFormatItemInfo = strAry.Skip(1).Where(Function(s) s <> "").ToArray
        Return ap
    End Function

    Private Shared Function CountColor(ByVal bmp As Bitmap, ByVal rc As Rectangle, ByVal fn As Func(Of Color, Boolean)) As Integer
        Dim n As Integer = 0
        For x As Integer = rc.Left To rc.Right - 1
            For y As Integer = rc.Top To rc.Bottom - 1
                If fn(bmp.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub DrawPage_PlacesItemsWithDataColoursAndSilks()
        ' 4 pixels per mm.
        Dim ap As AmsPrint.AmsPrint = NewPrint(
            "A4,Portrait" & vbLf &
            "txtWakuban_01,text,10,10,20,10,12,C,1" & vbLf &
            "txtGrade,text,40,10,20,10,12,C,0" & vbLf &
            "txtEmpty,text,10,30,20,10,12,C,1" & vbLf &
            "picFuku_01,picture,40,30,20,20,0,C,0")
        ap.PrintData = Table("txtWakuban_01", "８", "txtGrade", "Ｇ１")
        ' A colour is 12 digits, three for each component in the order alpha, red, green, blue. So
        ' "255000000255" is opaque blue, "255255000000" is opaque red, and the grade's value
        ' starting with 000 has alpha 0.
        ap.FontColorData = Table("txtWakuban_01", "255255255255", "txtGrade", "000255000000")
        ap.FillColorData = Table("txtWakuban_01", "255000000255")
        ap.LineColorData = Table("txtWakuban_01", "255255000000")
        Dim silk As New Bitmap(10, 10)
        Using g As Graphics = Graphics.FromImage(silk)
            g.Clear(Color.Lime)
        End Using
        Dim ab(0) As AmsPrint.AmsBitmapFile
        ab(0).ItemName = "picFuku_01"
        ab(0).BitmapImage = silk
        ap.BitmapData = ab

        Using bmp As New Bitmap(300, 300)
            ' 101.6 dpi divided by 25.4 mm per inch gives 4 px per mm. The item at 10,10 mm sized
            ' 20 x 10 mm therefore lands at 40,40 to 120,80 px.
            bmp.SetResolution(101.6F, 101.6F)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                ap.DrawPage(g)
            End Using

            ' Box at (40,40)-(120,80) px: blue fill, white text on it, red border.
            Assert.Equal(Color.Blue.ToArgb, bmp.GetPixel(42, 42).ToArgb)
            Assert.True(CountColor(bmp, New Rectangle(60, 45, 40, 30), Function(c) c.R > 200 AndAlso c.G > 200 AndAlso c.B > 200) > 10)
            ' Rows 39 to 41 straddle the box's top edge at y = 40, across its 80 px width.
            Assert.True(CountColor(bmp, New Rectangle(40, 39, 80, 3), Function(c) c.R > 200 AndAlso c.G < 80 AndAlso c.B < 80) > 40)
            ' A colour with alpha 0 is no colour: the grade text is drawn black.
            Assert.True(CountColor(bmp, New Rectangle(160, 40, 80, 40), Function(c) c.R < 80 AndAlso c.G < 80 AndAlso c.B < 80) > 10)
            ' An item without data prints only its border.
            Assert.Equal(0, CountColor(bmp, New Rectangle(44, 124, 72, 32), Function(c) c.ToArgb <> Color.White.ToArgb))
            ' The silks bitmap fills its picture box.
            Assert.Equal(Color.Lime.ToArgb, bmp.GetPixel(200, 160).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub PrintOut_WithoutPrinter_ReportsError()
        Dim ap As AmsPrint.AmsPrint = NewPrint("A4,Portrait" & vbLf & "txtGrade,text,10,10,20,10,12,C,1")
        ap.PrintData = Table("txtGrade", "Ｇ１")
        ap.PrinterName = "AmsPrintTestNoSuchPrinter"
        ap.PrintOut()
        Assert.NotEqual(0, ap.ErrCode)
        Assert.False(String.IsNullOrEmpty(ap.ErrMessage))
    End Sub

End Class
