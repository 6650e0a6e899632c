Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Globalization

Namespace AmsPrint

    ''' <summary>
    ''' 印刷する画像(勝負服)。ItemName はレイアウトの picture 項目名(picFuku_01 など)。
    ''' 呼び出し側が ReDim Preserve した配列要素へ直接代入するので Structure。
    ''' </summary>
    Public Structure AmsBitmapFile
        Public Property ItemName As String
        Public Property BitmapImage As Bitmap
    End Structure

    ''' <summary>
    ''' 1 ページの帳票印刷。レイアウト(PrintFormatPageInfo と PrintFormatItemInfo)の各項目へ
    ''' PrintData(ControlName, Data)の値と色を当てはめ、既定のプリンタへ印刷する。
    '''
    ''' レイアウトの書式(1 行 1 定義、改行は CR・LF どちらでもよい、カンマ区切り、' で始まる行は注釈):
    '''   ページ行: 用紙,向き,フォント            例) A4,Landscape,ＭＳ ゴシック
    '''   項目行  : 名前,種類,X,Y,幅,高さ,文字サイズ,配置,枠,固定文字
    '''     種類 text    : 名前のデータ(無ければ固定文字)を枠内に書く。配置 L/C/R(横書き)、V(縦書き)
    '''          line    : (X,Y)から(X+幅,Y+高さ)へ線を引く。文字サイズ欄は線の太さ(mm、0 は 0.2)
    '''          picture : 名前の画像(BitmapData)を縦横比を保って枠内に描く
    '''     位置と大きさは用紙の左上からの mm。枠 1 で外枠を描く。後ろの空欄は省略してよい。
    '''   色: FontColorData は文字色、FillColorData は塗り色、LineColorData は枠と線の色
    '''   (AAARRRGGGBBB の 12 桁)。不透明度 000 の色は指定無しとみなす。
    ''' </summary>
    Public Class AmsPrint

        Private Const ERR_NO_PRINTER As Integer = 1
        Private Const ERR_PRINT As Integer = 2
        Private Const PRINT_DPI As Integer = 300

        Public Property DocumentName As String = ""
        Public Property PrintFormatPageInfo As String = ""
        Public Property PrintFormatItemInfo As String()
        Public Property PrintData As DataTable
        Public Property FontColorData As DataTable
        Public Property FillColorData As DataTable
        Public Property LineColorData As DataTable
        Public Property BitmapData As AmsBitmapFile()
        Public Property ErrCode As Integer
        Public Property ErrMessage As String = ""
        Public Property Exception As Exception

        ''' <summary>印刷先。空は既定のプリンタ(テストで存在しないプリンタを指定する)。</summary>
        Friend Property PrinterName As String = ""

        ''' <summary>
        ''' 印刷する。失敗は例外にせず ErrCode/ErrMessage/Exception で返す。
        ''' 印刷エラーの Exception は Win32Exception(NativeErrorCode 0 は画面側でキャンセル扱い)。
        ''' </summary>
        Public Sub PrintOut()
            Dim doc As PrintDocument = Nothing

            ' The error state is reset at the start of each call, so a successful print never
            ' keeps the code, message or exception of an earlier failed call.
            ErrCode = 0
            ErrMessage = ""
            Exception = Nothing
            Try
                doc = New PrintDocument
                ' Mono は存在しないプリンタ名を設定すると例外になるので、一覧にある名前だけ設定する
                Dim blnFound As Boolean = PrinterName = "" OrElse PrinterSettings.InstalledPrinters.Cast(Of String).Contains(PrinterName)
                If blnFound AndAlso PrinterName <> "" Then doc.PrinterSettings.PrinterName = PrinterName
                ' ERR_NO_PRINTER covers three cases: no printer is installed, the named printer is
                ' not in the list, or the settings are not valid. Exit Sub still runs the Finally
                ' block, so the document is disposed.
                If PrinterSettings.InstalledPrinters.Count = 0 OrElse Not blnFound OrElse Not doc.PrinterSettings.IsValid Then
                    ErrCode = ERR_NO_PRINTER
                    ErrMessage = "プリンタがインストールされていません。"
                    Exit Sub
                End If

                ' fnLayoutLines never returns an empty list, so index 0 always exists; it is the
                ' page line (paper, orientation, font).
                Dim strPage() As String = fnLayoutLines()(0).Split(","c)
                doc.DocumentName = DocumentName
                doc.PrintController = New StandardPrintController
                For Each ps As PaperSize In doc.PrinterSettings.PaperSizes
                    ' The paper is matched case-insensitively, either by its PaperKind name (such
                    ' as "A4") or by the driver's paper name, and the first match wins. If nothing
                    ' matches, the driver's default paper is kept.
                    If String.Equals(ps.Kind.ToString, strPage(0).Trim, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(ps.PaperName, strPage(0).Trim, StringComparison.OrdinalIgnoreCase) Then
                        doc.DefaultPageSettings.PaperSize = ps
                        Exit For
                    End If
                Next
                ' Any second field that starts with L, in either case, selects landscape. A
                ' missing field or any other value gives portrait.
                doc.DefaultPageSettings.Landscape = strPage.Length > 1 AndAlso strPage(1).Trim.ToUpper.StartsWith("L")
                AddHandler doc.PrintPage, AddressOf sbPrintPage
                ' Print raises PrintPage through sbPrintPage, which always reports a single page.
                doc.Print()

            Catch ex As Win32Exception
                ErrCode = ERR_PRINT
                ErrMessage = ex.Message
                Exception = ex
            Catch ex As Exception
                ' Any other exception is wrapped in a Win32Exception whose NativeErrorCode is
                ' ERR_PRINT (2), so it is never mistaken for the code-0 cancel case.
                ErrCode = ERR_PRINT
                ErrMessage = "印刷に失敗しました。" & ex.Message
                Exception = New Win32Exception(ERR_PRINT, ErrMessage)
            Finally
                If doc IsNot Nothing Then doc.Dispose()
            End Try
        End Sub

        Private Sub sbPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            ' Mono(libgdiplus)のプリンタ用 Graphics は文字の位置と単位を正しく扱わないので、
            ' ページを画像に描いてから用紙いっぱいに貼る(原点は用紙の左上、HardMargin は 1/100 インチ)
            ' 用紙の大きさ(1/100 インチ)。Mono の PageBounds は横向きでも縦のままなので用紙から求める
            Dim intW As Integer = e.PageSettings.PaperSize.Width
            Dim intH As Integer = e.PageSettings.PaperSize.Height
            ' The paper size is always given portrait-wise, so for landscape the width and height
            ' are swapped: a 827 x 1169 sheet becomes 1169 x 827 hundredths of an inch.
            If e.PageSettings.Landscape Then
                intW = e.PageSettings.PaperSize.Height
                intH = e.PageSettings.PaperSize.Width
            End If
            ' Hundredths of an inch are converted to pixels at PRINT_DPI using integer division:
            ' 827 * 300 \ 100 = 2481 px.
            Using bmp As New Bitmap(intW * PRINT_DPI \ 100, intH * PRINT_DPI \ 100)
                ' Setting the resolution makes the Graphics from FromImage report 300 DPI, which
                ' DrawPage uses to convert millimetres and points to pixels.
                bmp.SetResolution(PRINT_DPI, PRINT_DPI)
                Using g As Graphics = Graphics.FromImage(bmp)
                    ' A new bitmap starts transparent, so it is cleared to white before drawing.
                    g.Clear(Color.White)
                    DrawPage(g)
                End Using
                ' On a printer, the Display unit is 1/100 inch, which matches intW and intH, so
                ' the bitmap fills exactly one sheet.
                e.Graphics.PageUnit = GraphicsUnit.Display
                ' Drawing starts at minus the hard margins so that the bitmap's corner lands on
                ' the paper's top-left corner rather than the printable area's corner.
                e.Graphics.DrawImage(bmp, -e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY, intW, intH)
            End Using
            e.HasMorePages = False
        End Sub

        ''' <summary>
        ''' レイアウトの全項目を Graphics へ描く(原点は用紙の左上)。
        ''' Mono(libgdiplus)は PageUnit が mm だと文字を描かず、pt のフォントを画面の解像度で換算するので、
        ''' 位置も文字の大きさもピクセルで指定する(mm と pt は Graphics の解像度で換算)。
        ''' 印刷時は画像(PRINT_DPI)に描く。
        ''' </summary>
        Friend Sub DrawPage(ByVal g As Graphics)
            Dim lstLines As List(Of String) = fnLayoutLines()
            Dim strPage() As String = lstLines(0).Split(","c)
            Dim strFont As String = If(strPage.Length > 2 AndAlso strPage(2).Trim <> "", strPage(2).Trim, "ＭＳ ゴシック")
            ' The colour and data tables become name-keyed dictionaries. A later row with the same
            ' ControlName overwrites an earlier one.
            Dim dicData As Dictionary(Of String, String) = fnToDictionary(PrintData)
            Dim dicFore As Dictionary(Of String, String) = fnToDictionary(FontColorData)
            Dim dicFill As Dictionary(Of String, String) = fnToDictionary(FillColorData)
            Dim dicLine As Dictionary(Of String, String) = fnToDictionary(LineColorData)

            g.PageUnit = GraphicsUnit.Pixel
            ' kx and ky are pixels per millimetre. At 300 DPI, kx is about 11.81, so an item at X
            ' = 10 mm starts at about 118 px.
            Dim kx As Single = g.DpiX / 25.4F
            Dim ky As Single = g.DpiY / 25.4F
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            For intLine As Integer = 1 To lstLines.Count - 1
                ' The split is limited to 10 parts, so the fixed text in field 9 may itself
                ' contain commas. ReDim Preserve then pads missing trailing fields with Nothing,
                ' which the If(..., "") guards turn into blanks.
                Dim f() As String = lstLines(intLine).Split(New Char() {","c}, 10)
                ReDim Preserve f(9)
                Dim strName As String = If(f(0), "").Trim
                Dim strKind As String = If(f(1), "").Trim.ToLower
                ' Blank or unparsable position and size fields become 0 through fnNum.
                Dim rc As New RectangleF(fnNum(f(2)) * kx, fnNum(f(3)) * ky, fnNum(f(4)) * kx, fnNum(f(5)) * ky)
                Dim sngSize As Single = fnNum(f(6))
                Dim strAlign As String = If(f(7), "").Trim.ToUpper
                Dim blnBorder As Boolean = If(f(8), "").Trim = "1"
                ' The line colour is used both for line items and for the outer border, and
                ' defaults to black.
                Dim clrLine As Color = fnColor(dicLine, strName, Color.Black)

                Select Case strKind
                    Case "line"
                        ' The thickness is converted from mm to pixels, and 0 or a negative value
                        ' falls back to 0.2 mm. For example, 0.5 mm at 300 DPI gives about 5.9 px.
                        Using pen As New Pen(clrLine, If(sngSize > 0, sngSize, 0.2F) * kx)
                            g.DrawLine(pen, rc.X, rc.Y, rc.Right, rc.Bottom)
                        End Using
                        ' Continue For skips the border step, so the border field has no effect on
                        ' line items.
                        Continue For

                    Case "picture"
                        Dim bmp As Bitmap = fnBitmap(strName)
                        If bmp IsNot Nothing AndAlso bmp.Width > 0 AndAlso bmp.Height > 0 Then
                            ' The smaller ratio keeps the aspect and fits the frame. For example,
                            ' a 200x200 image in a 100x50 px frame gets scale 0.25, is drawn
                            ' 50x50, and is offset 25 px horizontally to centre it.
                            Dim sngScale As Single = Math.Min(rc.Width / bmp.Width, rc.Height / bmp.Height)
                            Dim sngW As Single = bmp.Width * sngScale
                            Dim sngH As Single = bmp.Height * sngScale
                            g.DrawImage(bmp, rc.X + (rc.Width - sngW) / 2, rc.Y + (rc.Height - sngH) / 2, sngW, sngH)
                        End If

                    ' Every kind other than line and picture, including text and unknown or blank
                    ' kinds, is drawn as text.
                    Case Else
                        Dim clrFill As Color = fnColor(dicFill, strName, Color.Empty)
                        If Not clrFill.IsEmpty Then
                            Using br As New SolidBrush(clrFill)
                                g.FillRectangle(br, rc)
                            End Using
                        End If
                        ' If the name exists in PrintData, its value is used even when it is
                        ' empty. In that case nothing is drawn, and the fixed text is not used.
                        Dim strText As String = If(strName <> "" AndAlso dicData.ContainsKey(strName), dicData(strName), If(f(9), ""))
                        ' A text size of 0 or a blank size field suppresses the text, although the
                        ' fill and border are still drawn.
                        If strText <> "" AndAlso sngSize > 0 Then
                            sbDrawText(g, strText, rc, strFont, sngSize, strAlign, fnColor(dicFore, strName, Color.Black))
                        End If
                End Select

                ' The border is drawn after the content, so it stays on top of the fill and the
                ' picture.
                If blnBorder Then
                    Using pen As New Pen(clrLine, 0.2F * kx)
                        g.DrawRectangle(pen, rc.X, rc.Y, rc.Width, rc.Height)
                    End Using
                End If
            Next
        End Sub

        ''' <summary>
        ''' 文字を枠内に書く。横書きは幅で折り返し、入りきらなければ文字を小さくする(3pt まで)。
        ''' V は 1 文字ずつ上から縦に並べる。
        ''' </summary>
        Private Shared Sub sbDrawText(ByVal g As Graphics, ByVal strText As String, ByVal rc As RectangleF, ByVal strFont As String, ByVal sngSize As Single, ByVal strAlign As String, ByVal clrFore As Color)
            Using sf As New StringFormat, br As New SolidBrush(clrFore)
                sf.LineAlignment = StringAlignment.Center
                ' L maps to Near and R to Far. C, V, a blank value and anything else are centred.
                sf.Alignment = If(strAlign = "L", StringAlignment.Near, If(strAlign = "R", StringAlignment.Far, StringAlignment.Center))

                ' CR LF is folded to LF so that a line break takes one character; in vertical
                ' mode, each line break still takes one cell.
                strText = strText.Replace(vbCrLf, vbLf)
                If strAlign = "V" Then
                    ' 1 文字の高さは文字サイズ(pt)のピクセル換算。縦に入りきらなければ縮める
                    Dim sngStep As Single = Math.Min(sngSize * g.DpiY / 72.0F, rc.Height / strText.Length)
                    Using fnt As New Font(strFont, Math.Min(sngSize * g.DpiY / 72.0F, sngStep), GraphicsUnit.Pixel)
                        For i As Integer = 0 To strText.Length - 1
                            ' Each character is centred in its own cell, which runs the full width
                            ' of the frame.
                            g.DrawString(strText.Substring(i, 1), fnt, br, New RectangleF(rc.X, rc.Y + i * sngStep, rc.Width, sngStep), sf)
                        Next
                    End Using
                    Exit Sub
                End If

                ' 枠線に付かないよう左右を 0.4mm 空ける
                rc.Inflate(-0.4F * g.DpiX / 25.4F, 0)
                Do
                    Using fnt As New Font(strFont, sngSize * g.DpiY / 72.0F, GraphicsUnit.Pixel)
                        ' A height of 10000 is practically unbounded, so the measured height is
                        ' the full wrapped height at this width.
                        Dim sz As SizeF = g.MeasureString(strText, fnt, New SizeF(rc.Width, 10000), sf)
                        ' The small tolerance absorbs rounding in MeasureString. Once the size
                        ' reaches 3 pt, the text is drawn even if it overflows, which ends the
                        ' loop.
                        If sngSize <= 3 OrElse (sz.Width <= rc.Width + 0.01 AndAlso sz.Height <= rc.Height + 0.01) Then
                            g.DrawString(strText, fnt, br, rc, sf)
                            Exit Do
                        End If
                    End Using
                    ' Each retry shrinks the size by 10% with a floor of 3 pt: 10, 9, 8.1, and so
                    ' on, until the text fits or the size reaches 3.
                    sngSize = Math.Max(sngSize * 0.9F, 3.0F)
                Loop
            End Using
        End Sub

        ''' <summary>
        ''' レイアウトの行(注釈と空行を除く)。先頭がページ行。
        ''' 画面側は CR で分割するので、LF だけの改行でも同じに読めるよう全行を改めて分ける。
        ''' </summary>
        Private Function fnLayoutLines() As List(Of String)
            ' The page line and the item lines are joined with LF so that one split handles both
            ' sources.
            Dim strAll As String = PrintFormatPageInfo & vbLf & If(PrintFormatItemInfo Is Nothing, "", String.Join(vbLf, PrintFormatItemInfo))
            Dim lst As New List(Of String)
            ' Splitting on CR and on LF separately turns CR LF into an empty piece, which the
            ' blank check then drops.
            For Each strLine As String In strAll.Split(New Char() {ControlChars.Cr, ControlChars.Lf})
                strLine = strLine.Trim
                If strLine <> "" AndAlso Not strLine.StartsWith("'") Then lst.Add(strLine)
            Next
            ' An empty layout falls back to A4 portrait, so callers can rely on a page line
            ' existing.
            If lst.Count = 0 Then lst.Add("A4,Portrait")
            Return lst
        End Function

        Private Function fnBitmap(ByVal strName As String) As Bitmap
            If BitmapData Is Nothing Then Return Nothing
            For Each ab As AmsBitmapFile In BitmapData
                ' The first entry whose name matches exactly, case-sensitively, is returned, and
                ' Nothing is returned when none matches.
                If ab.ItemName = strName Then Return ab.BitmapImage
            Next
            Return Nothing
        End Function

        Private Shared Function fnToDictionary(ByVal dt As DataTable) As Dictionary(Of String, String)
            Dim dic As New Dictionary(Of String, String)
            If dt Is Nothing Then Return dic
            For Each row As DataRow In dt.Rows
                ' Each table needs ControlName and Data columns. Convert.ToString turns DBNull
                ' into an empty string.
                dic(Convert.ToString(row("ControlName"))) = Convert.ToString(row("Data"))
            Next
            Return dic
        End Function

        ''' <summary>AAARRRGGGBBB の 12 桁を色にする。無し・不正・不透明度 0 は既定色。</summary>
        Private Shared Function fnColor(ByVal dic As Dictionary(Of String, String), ByVal strName As String, ByVal clrDefault As Color) As Color
            Dim strColor As String = Nothing
            ' A missing name, a Nothing value or a length other than 12 returns the default
            ' colour.
            If Not dic.TryGetValue(strName, strColor) OrElse strColor Is Nothing OrElse strColor.Length <> 12 Then Return clrDefault
            Dim a, r, gr, b As Integer
            If Not (Integer.TryParse(strColor.Substring(0, 3), a) AndAlso Integer.TryParse(strColor.Substring(3, 3), r) AndAlso
                    Integer.TryParse(strColor.Substring(6, 3), gr) AndAlso Integer.TryParse(strColor.Substring(9, 3), b)) Then Return clrDefault
            If a = 0 OrElse a > 255 OrElse r > 255 OrElse gr > 255 OrElse b > 255 Then Return clrDefault
            ' Each three-digit group is one channel. For example, "255000000255" gives alpha 255,
            ' red 0, green 0 and blue 255, which is opaque blue.
            Return Color.FromArgb(a, r, gr, b)
        End Function

        Private Shared Function fnNum(ByVal strValue As String) As Single
            Dim sng As Single
            ' The invariant culture makes "12.5" parse the same under any locale. A failed parse
            ' leaves sng at 0.
            Single.TryParse(If(strValue, "").Trim, NumberStyles.Float, CultureInfo.InvariantCulture, sng)
            Return sng
        End Function

    End Class

End Namespace
