' Handles the form's view-switching buttons, printing, synchronized horizontal scrolling of the
' per-horse grids, odds refresh and odds-grid header sorting. MMode records which view is active,
' and it decides which grid the scroll buttons move and which display index they change. The
' Mbln*LoadFlag fields let a view be built once and then reused. MKekkaDispFlag records whether
' the last view was a result-style one, and it decides when the 場帳 must be rebuilt. Printing and
' odds download both switch the live-update watch off and turn it back on in their Finally blocks.
Imports AmsPrint
Imports AMSBase


Partial Public Class frmSBH0020
    Inherits frmUmaBase

    ''' <summary>
    ''' 予想ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub btnYoso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYoso.Click 'ハンドルを追加
        Try

            '2020.03.06 速報受信中の処理追加
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            '表示モード更新
            MMode = eMode.Yoso

            ' The first visit builds the prediction view through fnSetYoso. Later visits only
            ' bring its existing panel to the front.
            If MblnYosoLoadFlag Then
                '一度表示したことがあるので使いまわす
                ChangeBottomPanel(pnlTateYoso)
            Else
                ' The flag is set only after the build returns. If fnSetYoso throws, the next
                ' click tries the full build again.
                fnSetYoso(False)
                MblnYosoLoadFlag = True
            End If
            '予想印選択処理で場帳を作るため必ず作成
            If MKekkaDispFlag OrElse ReloadFlag Then
                fnBachuReCreate(False)
            Else
                sbCheckScrollBtn()
            End If
            ' Marks the current view as non-result, so a later click on results or payouts knows
            ' it must rebuild the 場帳.
            MKekkaDispFlag = False

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 結果ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub btnKekka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKekka.Click 'ハンドルを追加
        Try
            If GfnIsCheckWatchEvent() Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            '表示モード更新
            MMode = eMode.Kekka

            If MblnKekkaLoadFlag Then
                ' Rebuilds the 場帳 with True only when coming from a non-result view. If the last
                ' view was payouts, which shares the result form, the existing one is kept.
                If MKekkaDispFlag = False Then
                    fnBachuReCreate(True)
                Else
                    sbCheckScrollBtn()
                End If
                '一度表示したことがあるので使いまわす
                ChangeBottomPanel(pnlTateKekka)
            Else
                ' Retry loop. When fnSetShutsubahyoKekka fails and sets RetryFlag, it is called
                ' again. When it fails without setting RetryFlag, the handler exits with
                ' MblnKekkaLoadFlag still False, so the next click rebuilds from scratch.
                Do
                    RetryFlag = False
                    If Not fnSetShutsubahyoKekka(False) Then
                        If Not RetryFlag Then Exit Sub
                    Else
                        Exit Do
                    End If
                Loop
                MblnKekkaLoadFlag = True
            End If

            ' Reached only after a successful display. The early exit inside the retry loop leaves
            ' this flag at its previous value.
            MKekkaDispFlag = True

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 払戻ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub btnHarai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHarai.Click 'ハンドルを追加
        Try
            If GfnIsCheckWatchEvent() Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            '表示モード更新
            MMode = eMode.Harai

            ' Same build-once pattern as the results view. The retry loop below treats RetryFlag
            ' the same way for fnSetHarai.
            If MblnHaraiLoadFlag Then
                '一度表示したことがあるので使いまわす
                ChangeBottomPanel(pnlTateHarai)
            Else
                Do
                    RetryFlag = False
                    If Not fnSetHarai(False) Then
                        If Not RetryFlag Then Exit Sub
                    Else
                        Exit Do
                    End If
                Loop
                MblnHaraiLoadFlag = True
            End If
            '払い戻しを左上に表示したいので場帳を必ず作成
            If Not MKekkaDispFlag OrElse ReloadFlag Then
                fnBachuReCreate(True)
            Else
                sbCheckScrollBtn()
            End If
            ' Payouts count as a result view, so a later click on the prediction button rebuilds
            ' the 場帳.
            MKekkaDispFlag = True


        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 印刷ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' A new AmsPrint is created for each page inside the loop. This variable only holds the
        ' instance for the page being printed.
        Dim ap As AmsPrint.AmsPrint = Nothing '印刷インターフェース
        Dim dtPrnData As New DataTable
        Dim dtPrnDataColorV As New DataTable
        Dim dtPrnDataColorH As New DataTable
        Dim dtPrnDataColorLine As New DataTable
        Dim al As New ArrayList
        ' Index 0 to 3 matches one printed page each: resource name, document name, the
        ' page-format line, and the item lines read from that resource.
        Dim rptDName(3) As String
        Dim rptFormatName(3) As String
        Dim rptFormatPage(3) As String
        Dim rptFormatItemArr(3)() As String
        Dim intBitmapCnt As Integer = 0 'ビットマップカウンタ
        Dim strPath As String = Application.StartupPath() '実行パス
        Dim ab() As AmsBitmapFile = Nothing 'ビットマップ集合体
        Dim bmp As Bitmap = Nothing

        Try
            If GfnIsCheckWatchEvent() Then Exit Sub

            ' A layout holds at most 18 horse slots, as shown by the 18-slot uniform loop below,
            ' so larger fields are refused before anything is prepared.
            If MMainDtlData.Rows.Count > 18 Then
                MsgBox("19頭以上のレースは、印刷できません。", MsgBoxStyle.Information, "情報")
                Exit Sub
            End If

            If MsgBox("出馬表を印刷しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "確認") = MsgBoxResult.No Then Exit Sub
            '2020.03.05
            If GfnIsCheckWatchEvent() Then
                MsgBox("速報受信中のため、印刷できません。", MsgBoxStyle.Information, "情報")
                Exit Sub
            End If
            '受信中に間違えて印刷ボタンを押すと、速報を表示しているので先に受信モードを停止する
            GsbSwitchWatchEvent(False)
            ' The watch is switched off here. The Finally block always switches it back on,
            ' including the early exits above that happen before this point.
            Me.Cursor = Cursors.WaitCursor

            rptFormatName(0) = "rptPage1"
            rptFormatName(1) = "rptPage2"
            rptFormatName(2) = "rptPage3"
            rptFormatName(3) = "rptPage4"
            rptDName(0) = "出馬表"
            rptDName(1) = "前走情報"
            rptDName(2) = "オッズ"
            rptDName(3) = "坂路調教情報"
            ' The four tables share a ControlName/Data shape. They are created once and cleared
            ' for each page.
            dtPrnData.Columns.Add("ControlName")
            dtPrnData.Columns.Add("Data")
            dtPrnDataColorH.Columns.Add("ControlName")
            dtPrnDataColorH.Columns.Add("Data")
            dtPrnDataColorV.Columns.Add("ControlName")
            dtPrnDataColorV.Columns.Add("Data")
            dtPrnDataColorLine.Columns.Add("ControlName")
            dtPrnDataColorLine.Columns.Add("Data")

            For i = 0 To 3 '該当のレイアウト定義ファイルよりリードする
                '毎回インスタンスを作成
                ap = Nothing
                ap = New AmsPrint.AmsPrint()
                intBitmapCnt = 0 'ビットマップカウンタ
                al.Clear()
                Dim strAry() As String

                ' Each layout resource is split on carriage returns. The first segment is the page
                ' format. Every later non-empty segment becomes one item definition. For example,
                ' a resource of "P\rA\r\rB" gives page "P" and items {"A","B"}.
                strAry = My.Resources.ResourceManager.GetString(rptFormatName(i)).Split(Chr(13))

                For intAryCount = 0 To strAry.Count - 1
                    If intAryCount = 0 Then
                        rptFormatPage(i) = strAry(intAryCount)
                    Else
                        If strAry(intAryCount) <> "" Then
                            al.Add(strAry(intAryCount))
                        End If
                    End If
                Next

                ' The ArrayList is cleared at the top of each iteration, so each page gets only
                ' its own items.
                rptFormatItemArr(i) = al.ToArray(GetType(String)) 'ArrayListから配列へコピー

                dtPrnData.Rows.Clear()
                dtPrnDataColorH.Rows.Clear()
                dtPrnDataColorV.Rows.Clear()
                dtPrnDataColorLine.Rows.Clear()
                ' Bitmaps copied for the previous page are disposed before the array is dropped
                ' and refilled.
                sbDisposeBitmaps(ab)
                ab = Nothing
                intBitmapCnt = 0 'ビットマップカウンタ

                Select Case i

                    Case 0

                        If Not fnSetPrintDataPage1(dtPrnData, dtPrnDataColorH, dtPrnDataColorV, dtPrnDataColorLine) Then
                            MsgBox("印刷データの設定に失敗しました。(1ページ目)", MsgBoxStyle.Critical, "エラー")
                            Exit Sub
                        End If

                        '1枚表示-------------------------------------------------------------------
                        For l = 0 To 17
                            ' Slots are read in reverse. For example, l=0 reads
                            ' pnlUmaban18/picUniform18 and names it picFuku_01, and l=17 reads
                            ' slot 1 as picFuku_18. Slots with no image are skipped, so the array
                            ' can hold fewer than 18 entries. A new Bitmap copy is printed and
                            ' later disposed, so the on-screen image is left alone.
                            If CType(CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" + (18 - l).ToString).Controls("picUniform" + (18 - l).ToString), Control), PictureBox).Image IsNot Nothing Then
                                ReDim Preserve ab(intBitmapCnt)
                                ab(intBitmapCnt).ItemName = "picFuku_" + (l + 1).ToString("00")
                                '新しい画像の生成の為一度クリア
                                ab(intBitmapCnt).BitmapImage = Nothing
                                ab(intBitmapCnt).BitmapImage = New Bitmap(CType(CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" + (18 - l).ToString).Controls("picUniform" + (18 - l).ToString), Control), PictureBox).Image)
                                intBitmapCnt = intBitmapCnt + 1
                            End If
                        Next
                        '--------------------------------------------------------------------------

                    Case 1

                        If Not fnSetPrintDataPage2(dtPrnData, dtPrnDataColorH, dtPrnDataColorV, dtPrnDataColorLine) Then
                            MsgBox("印刷データの設定に失敗しました。(2ページ目)", MsgBoxStyle.Critical, "エラー")
                            Exit Sub
                        End If

                        '1枚表示-------------------------------------------------------------------
                        For l = 0 To 17
                            If CType(CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" + (18 - l).ToString).Controls("picUniform" + (18 - l).ToString), Control), PictureBox).Image IsNot Nothing Then
                                ReDim Preserve ab(intBitmapCnt)
                                ab(intBitmapCnt).ItemName = "picFuku_" + (l + 1).ToString("00")
                                '新しい画像の生成の為一度クリア
                                ab(intBitmapCnt).BitmapImage = Nothing
                                ab(intBitmapCnt).BitmapImage = New Bitmap(CType(CType(pnlTateShutsubahyoSub.Controls("pnlUmaban" + (18 - l).ToString).Controls("picUniform" + (18 - l).ToString), Control), PictureBox).Image)
                                intBitmapCnt = intBitmapCnt + 1
                            End If
                        Next
                        '--------------------------------------------------------------------------

                    Case 2

                        If Not fnSetPrintDataPage3(dtPrnData, dtPrnDataColorH, dtPrnDataColorV, dtPrnDataColorLine) Then
                            MsgBox("印刷データの設定に失敗しました。(3ページ目)", MsgBoxStyle.Critical, "エラー")
                            Exit Sub
                        End If

                        ' Page 3 is skipped entirely, with nothing printed, when its data fill
                        ' produced no rows.
                        If dtPrnData.Rows.Count = 0 Then
                            Continue For
                        End If
                    Case 3

                        If Not fnSetPrintDataPage4(dtPrnData, dtPrnDataColorH, dtPrnDataColorV, dtPrnDataColorLine) Then
                            MsgBox("印刷データの設定に失敗しました。(4ページ目)", MsgBoxStyle.Critical, "エラー")
                            Exit Sub
                        End If

                        ' Page 4 is likewise skipped when it has no rows.
                        If dtPrnData.Rows.Count = 0 Then
                            Continue For
                        End If
                End Select
                ap.DocumentName = rptDName(i)
                ap.PrintFormatPageInfo = rptFormatPage(i)
                ap.PrintFormatItemInfo = rptFormatItemArr(i)
                ap.PrintData = dtPrnData
                ap.FontColorData = dtPrnDataColorH
                ap.FillColorData = dtPrnDataColorV
                ap.LineColorData = dtPrnDataColorLine
                ' Uniform bitmaps are attached only to the first two pages, and only when at least
                ' one slot had an image.
                If i < 2 Then
                    If intBitmapCnt > 0 Then
                        ap.BitmapData = ab
                    End If
                End If
                ap.PrintOut()
                ' A nonzero ErrCode stops the whole job, so later pages are not printed.
                If ap.ErrCode <> 0 Then
                    ' A Win32Exception with this ErrorCode and NativeErrorCode 0 is shown as an
                    ' informational "cancelled or" message, not as an error. The cast assumes any
                    ' exception here is a Win32Exception.
                    If (Not ap.Exception Is Nothing) AndAlso CType(ap.Exception, System.ComponentModel.Win32Exception).ErrorCode = -2147467259 AndAlso CType(ap.Exception, System.ComponentModel.Win32Exception).NativeErrorCode = 0 Then
                        MsgBox("印刷がキャンセルされたか、または、" & CType(ap.Exception, System.ComponentModel.Win32Exception).Message, MsgBoxStyle.Information, "情報")
                        Exit Sub
                    End If

                    MsgBox(ap.ErrMessage, MsgBoxStyle.Critical, "エラー")
                    Exit Sub
                End If

                ' A page can also report an exception while ErrCode is 0. It is handled the same
                ' way and also ends the job.
                If Not ap.Exception Is Nothing Then
                    If (Not ap.Exception Is Nothing) AndAlso CType(ap.Exception, System.ComponentModel.Win32Exception).ErrorCode = -2147467259 AndAlso CType(ap.Exception, System.ComponentModel.Win32Exception).NativeErrorCode = 0 Then
                        MsgBox("印刷がキャンセルされたか、または、" & CType(ap.Exception, System.ComponentModel.Win32Exception).Message, MsgBoxStyle.Information, "情報")
                        Exit Sub
                    End If
                    MsgBox(ap.Exception.ToString, MsgBoxStyle.Critical, "エラー")
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            ' Runs on every exit: it turns the watch back on and disposes the last page's bitmaps.
            GsbSwitchWatchEvent(True)
            sbDisposeBitmaps(ab)
            ab = Nothing
            al = Nothing
            dtPrnData = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>印刷用ビットマップの解放</summary>
    ''' <param name="ab">ビットマップ集合体</param>
    ''' <remarks></remarks>
    Private Sub sbDisposeBitmaps(ByVal ab() As AmsBitmapFile)
        ' Accepts Nothing, so it can be called before any bitmap has been collected.
        If ab Is Nothing Then Exit Sub
        For Each abf As AmsBitmapFile In ab
            If abf.BitmapImage IsNot Nothing Then abf.BitmapImage.Dispose()
        Next
    End Sub

    ''' <summary>前走影像データグリッドビュー　セルエンター時にフォーカスを移す</summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント内容</param>
    ''' <remarks></remarks>
    Private Sub dgvTateHedZensoJoho_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTateHedZensoJoho.CellEnter
        Try
            ' Entering a cell of the header grid moves focus to the body grid, so the header grid
            ' does not keep keyboard focus.
            dgvTateZensoJoho.Select()

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try

    End Sub

    ''' <summary>グリッドスクロール時の挙動</summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント内容</param>
    ''' <remarks></remarks>
    Private Sub dgvTateJoho_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvTateZensoJoho.Scroll, dgvTateHedZensoJoho.Scroll, dgvTateShutsubahyo.Scroll, dgvTateChakudosu.Scroll, dgvTateKekka.Scroll, dgvTateYoso.Scroll

        Try

            ' Re-entrancy guard. Setting FirstDisplayedScrollingRowIndex on the paired grid below
            ' can raise that grid's Scroll event, which comes back into this same handler.
            If MdgvScrollFlg Then Exit Sub

            MdgvScrollFlg = True

            Dim DgvWk As AMSControl.AMSGridView = CType(sender, AMSControl.AMSGridView)
            Dim Index As Integer

            If Not MdgvEditFlg Then

                ' The first visible column's DisplayIndex counts how many 52-pixel horse columns
                ' are scrolled off. The sub panel is shifted left by that many columns so it stays
                ' aligned with the grid.
                Index = DgvWk.Columns(DgvWk.FirstDisplayedScrollingColumnIndex).DisplayIndex
                pnlTateShutsubahyoSub.Left = 0 - 52 * Index

                If MMode = eMode.Harai OrElse MMode = eMode.Kekka Then
                    ' Converts the panel offset back into a display index. For example, with 20
                    ' rows and Index 2, Left is -104, so the index is 20 - 18 - 2 = 0. Result
                    ' views and the other views each keep their own index.
                    MintDispBachuIndexKekka = MMainDtlData.Rows.Count - 18 - pnlTateShutsubahyoSub.Left / -52
                Else
                    MintDispBachuIndexShutsubahyo = MMainDtlData.Rows.Count - 18 - pnlTateShutsubahyoSub.Left / -52
                End If

                ' The header grid and the body grid of the previous-race view mirror each other's
                ' vertical position. -1 means no row is displayed.
                If DgvWk.Name = dgvTateHedZensoJoho.Name Then
                    Index = DgvWk.FirstDisplayedScrollingRowIndex
                    If Index > -1 Then
                        dgvTateZensoJoho.FirstDisplayedScrollingRowIndex = Index
                    End If
                End If

                If DgvWk.Name = dgvTateZensoJoho.Name Then
                    Index = DgvWk.FirstDisplayedScrollingRowIndex
                    If Index > -1 Then
                        dgvTateHedZensoJoho.FirstDisplayedScrollingRowIndex = Index
                    End If
                End If

            End If

            ' Called on every non-reentrant pass, including edit mode, so the arrow buttons match
            ' the new position.
            sbCheckScrollBtn()
            ' The guard is cleared only on the normal path. An exception above leaves it set.
            MdgvScrollFlg = False

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 右ボタンクリック時、縦軸後ろにスクロール
    ''' </summary>
    ''' <param name="sender">引数１</param>
    ''' <param name="e">引数２</param>
    ''' <remarks></remarks>
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click, btnLeft.Click
        Dim DgvWk As AMSControl.AMSGridView = Nothing
        Try
            ' Chooses the grid to scroll from the current view. In the odds views it uses the
            ' first of four grids that has columns, and it exits if none do.
            Select Case MMode
                Case eMode.Shutsubahyo
                    DgvWk = dgvTateShutsubahyo
                Case eMode.Odds1, eMode.Odds2
                    If dgvTateShutsubahyo.Columns.Count > 0 Then
                        DgvWk = dgvTateShutsubahyo
                    ElseIf dgvTateZensoJoho.Columns.Count > 0 Then
                        DgvWk = dgvTateZensoJoho
                    ElseIf dgvTateChakudosu.Columns.Count > 0 Then
                        DgvWk = dgvTateChakudosu
                    ElseIf dgvTateYoso.Columns.Count > 0 Then
                        DgvWk = dgvTateYoso
                    Else
                        Exit Sub
                    End If
                Case eMode.Chakudosu
                    DgvWk = dgvTateChakudosu
                Case eMode.Zenso
                    DgvWk = dgvTateZensoJoho
                Case eMode.Yoso
                    DgvWk = dgvTateYoso
                Case eMode.Kekka, eMode.Harai
                    DgvWk = dgvTateKekka
            End Select

            '右カーソル
            If sender.name = "btnRight" Then
                ' 936 is 18 columns of 52 pixels. Scrolling right is allowed only while more than
                ' 18 columns' width remains past the offset. For example, with 20 rows: 1040 - 0 >
                ' 936 scrolls, and after two steps 1040 - 104 = 936 stops.
                If (MMainDtlData.Rows.Count * 52 - DgvWk.HorizontalScrollingOffset) > 936 Then
                    If MMode = eMode.Harai OrElse MMode = eMode.Kekka Then
                        ' When MdgvEditFlg is False, the scroll handler called below recomputes
                        ' this index from the panel position, which replaces this adjustment.
                        MintDispBachuIndexKekka -= 1
                    Else
                        MintDispBachuIndexShutsubahyo -= 1
                    End If

                    DgvWk.HorizontalScrollingOffset += 52
                    ' Invokes the scroll handler directly, so the panel position, display index
                    ' and buttons follow the new offset.
                    dgvTateJoho_Scroll(DgvWk, New System.Windows.Forms.ScrollEventArgs(ScrollEventType.SmallIncrement, 1))
                Else
                    sbCheckScrollBtn()
                End If
                '左カーソル
            Else
                ' At least one 52-pixel column must be scrolled off before a left step is allowed.
                ' Otherwise only the button state is refreshed.
                If DgvWk.HorizontalScrollingOffset > 51 Then
                    If MMode = eMode.Harai OrElse MMode = eMode.Kekka Then
                        MintDispBachuIndexKekka += 1
                    Else
                        MintDispBachuIndexShutsubahyo += 1
                    End If

                    DgvWk.HorizontalScrollingOffset -= 52
                    dgvTateJoho_Scroll(DgvWk, New System.Windows.Forms.ScrollEventArgs(ScrollEventType.SmallIncrement, -1))
                Else
                    sbCheckScrollBtn()
                End If
            End If


        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' オッズ更新クリック時のイベント
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub btnOddsUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOddsUpd.Click, btnOddsUpd2.Click
        Try
            ' The download dialog runs before the wait cursor is set. An exception from it is
            ' rethrown there and reported by the Catch below.
            If GfnIsCheckWatchEvent() Then Exit Sub
            sbOddsDownload()
            '速報ダウンロード選択はこのソース上で行っているらしい。
            '速報上で行っているのでここでは行わない。

            Me.Cursor = Cursors.WaitCursor

            ' Both odds sets are reloaded whichever button was pressed. The button only decides
            ' which of fnSetOdds1 and fnSetOdds2 receives True.
            If sender.name = btnOddsUpd.Name Then
                ' Same retry rule as the view builders: retry while RetryFlag is set, otherwise
                ' leave without marking the odds as loaded.
                Do
                    RetryFlag = False
                    If Not fnSetOdds1(False) Then
                        If Not RetryFlag Then Exit Sub
                    Else
                        Exit Do
                    End If
                Loop
                Do
                    RetryFlag = False
                    If Not fnSetOdds2(True) Then
                        If Not RetryFlag Then Exit Sub
                    Else
                        Exit Do
                    End If
                Loop
                MblnOdd1LoadFlag = True
                MblnOdd2LoadFlag = True
            Else
                Do
                    RetryFlag = False
                    If Not fnSetOdds1(True) Then
                        If Not RetryFlag Then Exit Sub
                    Else
                        Exit Do
                    End If
                Loop
                Do
                    RetryFlag = False
                    If Not fnSetOdds2(False) Then
                        If Not RetryFlag Then Exit Sub
                    Else
                        Exit Do
                    End If
                Loop
                MblnOdd1LoadFlag = True
                MblnOdd2LoadFlag = True
            End If
        Catch ex As Exception
            GsbError(ex.ToString)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>オッズダウンロード</summary>
    ''' <remarks></remarks>
    Private Sub sbOddsDownload()

        Try
            ' Receiving is switched off while the modal dialog runs. Finally turns it back on even
            ' if the dialog throws.
            GsbSwitchWatchEvent(False)
            Using frmDlgSoku As New JvLinkConnect.frmJvLinkSokuhouDll
                frmDlgSoku.DbPath = JRAVANDBFolder
                frmDlgSoku.JvLinkSID = "YOUR_JVLINK_SID"
                ' The key joins year, month-day and four fields each left-padded to two digits.
                ' For example, a course code of "5" becomes "05".
                frmDlgSoku.SokuhouKey = MYear & MMonthDay & MJyoCD.PadLeft(2, "0"c) & MKaiji.PadLeft(2, "0"c) & MNichiji.PadLeft(2, "0"c) & MRaceNum.PadLeft(2, "0"c)
                frmDlgSoku.SokuhouKubun = JvLinkConnect.frmJvLinkSokuhouDll.gebgwExec.singleSokuhouMode
                '入力処理と同様に自動速報をフォーム化と速報表示フォームが別プロセスになったため
                frmDlgSoku.AutoSokuhou = WatchEvent
                frmDlgSoku.ShowDialog()
                GsbSetWatchEvent(frmDlgSoku.AutoSokuhou)
            End Using
        Catch ex As Exception
            Throw ex

        Finally
            GsbSwitchWatchEvent(True)

        End Try
    End Sub

#Region "オッズソート"
    ''' <summary>
    ''' オッズ画面：枠番ソート
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateOddsTanFuku_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateOddsTanFuku.CellClick
        Try

            ' Row index -1 is the column header, so only header clicks sort and clicks on data
            ' cells are ignored.
            If e.RowIndex <> -1 Then Exit Sub

            ' Sorts using the DataTable behind this grid, keyed by the clicked column. The six
            ' handlers below follow the same pattern, each with its own grid and table.
            sbDgvSort(dgvTateOddsTanFuku, MdtOddsTanFuku, e.ColumnIndex, 0)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' オッズ画面：枠連番ソート
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateOddsWakuren_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateOddsWakuren.CellClick
        Try

            If e.RowIndex <> -1 Then Exit Sub

            sbDgvSort(dgvTateOddsWakuren, MdtOddsWakuren, e.ColumnIndex, 0)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' オッズ画面：馬連番ソート
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateOddsUmaren_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateOddsUmaren.CellClick
        Try

            If e.RowIndex <> -1 Then Exit Sub

            sbDgvSort(dgvTateOddsUmaren, MdtOddsUmaren, e.ColumnIndex, 0)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' オッズ画面：ワイドソート
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateOddsWide_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateOddsWide.CellClick
        Try

            If e.RowIndex <> -1 Then Exit Sub

            sbDgvSort(dgvTateOddsWide, MdtOddsWide, e.ColumnIndex, 0)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' オッズ：馬単番ソート
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateOddsUmatan_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateOddsUmatan.CellClick
        Try

            If e.RowIndex <> -1 Then Exit Sub

            sbDgvSort(dgvTateOddsUmatan, MdtOddsUmatan, e.ColumnIndex, 0)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' オッズ：３連複番ソート
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateOdds3Renfuku_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateOdds3Renfuku.CellClick
        Try

            If e.RowIndex <> -1 Then Exit Sub

            sbDgvSort(dgvTateOdds3Renfuku, MdtOdds3Renfuku, e.ColumnIndex, 0)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' オッズ：３連単番ソート
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateOdds3rentan_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateOdds3rentan.CellClick
        Try

            If e.RowIndex <> -1 Then Exit Sub

            sbDgvSort(dgvTateOdds3rentan, MdtOdds3Rentan, e.ColumnIndex, 0)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 出馬表画面KeyDown時のイベント　クイックマーカー用
    ''' </summary>
    ''' <param name="sender">引数1</param>
    ''' <param name="e">引数2</param>
    ''' <remarks></remarks>
    Private Sub dgvTateShutsubahyo_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateShutsubahyo.CellMouseEnter
        Try
            ' Ignores header-row entries. The bounds check guards the cell lookup that follows.
            If Me.dgvTateShutsubahyo.Rows.Count < e.RowIndex OrElse Me.dgvTateShutsubahyo.Columns.Count < e.ColumnIndex Then Exit Sub
            If e.RowIndex = -1 Then Exit Sub

            'リンクカーソルセット
            If {2, 4, 6, 7}.Contains(e.RowIndex) Then

                '出走馬名、騎手名、調教師
                If Cmn.GfnCStr(Me.dgvTateShutsubahyo.Rows(e.RowIndex).Cells(Me.dgvTateShutsubahyo.Columns(e.ColumnIndex).Name).Value) = "" Then
                    GsbSetLinkCursor(dgvTateShutsubahyo, False)
                Else
                    GsbSetLinkCursor(dgvTateShutsubahyo, True)
                End If
            Else
                GsbSetLinkCursor(dgvTateShutsubahyo, False)

            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

#End Region

End Class
