' Scrolls the vertical race grids horizontally, turns track condition codes into one of three
' grades, widens text for vertical display, and reloads the form's data. Reloading clears the race
' and detail tables, fetches them again, resets every per-view load flag, redraws the header and
' then clicks the button for the current mode. Scrolling picks the grid that matches MMode and
' moves both that grid and pnlTateShutsubahyoSub in 52-pixel column steps. MdgvScrollFlg is held
' True only while that move happens.
Option Explicit On

Imports System.Data.OleDb
Imports JV.Const
Imports MiroTia

Partial Public Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

#Region "定数定義"

#End Region

#Region "変数定義"

#End Region

#Region "共通処理"
#Region "表示欄制御系処理"

#Region "共通"

    ''' <summary>
    ''' 左ページ送りボタンが押された場合に隠れているカラムを表示する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub sbCheckScrollBtn()
        Dim dgvGrid As AMSGridView = Nothing
        Dim intColIndex As Integer
        Dim intLoopColumn As Integer

        Try

            Select Case MMode
                Case eMode.Shutsubahyo
                    dgvGrid = dgvTateShutsubahyo
                Case eMode.Odds1, eMode.Odds2
                    ' In the odds modes, the first grid that has columns is used, checked in the
                    ' order Shutsubahyo, ZensoJoho, Chakudosu, Yoso. If none has columns, the
                    ' buttons are set and the method returns without scrolling.
                    If dgvTateShutsubahyo.Columns.Count > 0 Then
                        dgvGrid = dgvTateShutsubahyo
                    ElseIf dgvTateZensoJoho.Columns.Count > 0 Then
                        dgvGrid = dgvTateZensoJoho
                    ElseIf dgvTateChakudosu.Columns.Count > 0 Then
                        dgvGrid = dgvTateChakudosu
                    ElseIf dgvTateYoso.Columns.Count > 0 Then
                        dgvGrid = dgvTateYoso
                    Else
                        btnLeft.Enabled = True
                        btnRight.Enabled = False
                        Exit Sub
                    End If
                Case eMode.Chakudosu
                    dgvGrid = dgvTateChakudosu
                Case eMode.Zenso
                    dgvGrid = dgvTateZensoJoho
                Case eMode.Yoso
                    dgvGrid = dgvTateYoso
                Case eMode.Kekka
                    dgvGrid = dgvTateKekka
                Case eMode.Harai
                    ' Payout mode reuses the result grid, and it returns early when that grid has
                    ' no columns.
                    If dgvTateKekka.Columns.Count = 0 Then
                        btnLeft.Enabled = True
                        btnRight.Enabled = False
                        Exit Sub
                    Else
                        dgvGrid = dgvTateKekka
                    End If
            End Select

            ' Grids with 18 columns or fewer are never repositioned; only the button states are
            ' refreshed.
            If dgvGrid.Columns.Count > 18 Then
                If MMode = eMode.Kekka OrElse MMode = eMode.Harai Then
                    For intLoopColumn = 0 To dgvGrid.Columns.Count - 1
                        ' Result modes search for the column whose DisplayIndex matches the
                        ' target, since column index and display order can differ. With 20 detail
                        ' rows and MintDispBachuIndexKekka = 0, the target display position is 20
                        ' - 18 - 0 = 2.
                        If dgvGrid.Columns(intLoopColumn).DisplayIndex = (MMainDtlData.Rows.Count - 18) - MintDispBachuIndexKekka Then
                            MdgvScrollFlg = True
                            dgvGrid.FirstDisplayedScrollingColumnIndex = intLoopColumn
                            intColIndex = dgvGrid.Columns(dgvGrid.FirstDisplayedScrollingColumnIndex).DisplayIndex
                            ' The sub panel shifts left 52 pixels per display position so it stays
                            ' aligned with the grid; position 2 gives Left = -104.
                            pnlTateShutsubahyoSub.Left = 0 - (52 * intColIndex)
                            MdgvScrollFlg = False
                            Exit For
                        End If
                    Next
                Else
                    'スクロールを戻す
                    MdgvScrollFlg = True
                    ' Other modes use the computed value directly as the column index. With 20
                    ' rows and MintDispBachuIndexShutsubahyo = 1 this gives column 1, and the
                    ' panel Left becomes -52 when that column's display index is 1.
                    dgvGrid.FirstDisplayedScrollingColumnIndex = (MMainDtlData.Rows.Count - 18) - MintDispBachuIndexShutsubahyo
                    intColIndex = dgvGrid.Columns(dgvGrid.FirstDisplayedScrollingColumnIndex).DisplayIndex
                    pnlTateShutsubahyoSub.Left = 0 - (52 * intColIndex)
                    MdgvScrollFlg = False
                End If
            End If

            'ボタン制御
            If dgvGrid.HorizontalScrollingOffset > 51 Then
                'スクロール出来る場合
                btnLeft.Enabled = True
            Else
                'スクロール出来ない場合
                btnLeft.Enabled = False
            End If
            ' Left is enabled only after at least one 52-pixel column has scrolled away (offset
            ' above 51). Right stays enabled while the total width minus the offset exceeds 936.
            ' For example, 20 rows give 20 * 52 = 1040, so Right turns off once the offset reaches
            ' 104.
            If (MMainDtlData.Rows.Count * (51 + 1)) - dgvGrid.HorizontalScrollingOffset > 936 Then
                'スクロール出来る場合
                btnRight.Enabled = True
            Else
                'スクロール出来ない場合
                btnRight.Enabled = False
            End If

        Catch expError As Exception
            Call GsbError(expError.ToString)
            ' Errors are logged through GsbError and rethrown, so callers still receive them;
            ' Finally only drops the local reference.
            Throw expError
        Finally
            dgvGrid = Nothing
        End Try
    End Sub
#End Region

#End Region

#Region "チェック処理"

    ''' <summary>
    ''' 馬場状態チェック
    ''' </summary>
    ''' <param name="pstrTrackCd">チェックする馬場状態</param>
    ''' <returns>正馬場(1)、湿馬場(2)、重馬場(3)</returns>
    ''' <remarks></remarks>
    Private Function fnChkTrack(ByVal pstrTrackCd As String)

        Dim strTrackFlg As String = ""

        Try

            ' Codes are compared as strings, not numbers. Anything up to "22" gives "1", anything
            ' from "51" up gives "3", and values in between, such as "31", give "2".
            Select Case pstrTrackCd
                Case Is <= "22"
                    'For 1
                    strTrackFlg = "1"
                Case Is >= "51"
                    'For 3
                    strTrackFlg = "3"
                Case Else
                    'For 2
                    strTrackFlg = "2"
            End Select

            Return strTrackFlg

        Catch expError As Exception
            Call GsbError(expError.ToString)
            Throw expError
        End Try

    End Function

    ''' <summary>
    ''' 読み上げ項目の半角カナを全角カナへ変換
    ''' </summary>
    ''' <param name="pstrStr">半角文字列</param>
    ''' <returns>全角文字列</returns>
    ''' <remarks></remarks>
    Private Function fnCnvTategaki(ByVal pstrStr As String) As String
        Try
            Dim strStr As String
            ' Each "ー" becomes "l" before widening, so the result holds a full-width l in its
            ' place, and the rest of the string is converted to full width.
            strStr = pstrStr.Replace("ー", "l")
            strStr = StrConv(strStr, VbStrConv.Wide)

            Return strStr
        Catch expError As Exception
            Call GsbError(expError.ToString)
            Throw expError
        End Try
    End Function

#End Region
#End Region

#Region " フォームロード "

    ''' <summary>
    ''' 再表示処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GfnReloadMain() As Boolean
        Try
            Me.SuspendLayout()
            Cursor = Cursors.WaitCursor

            ' If fnGetMainData fails, the function exits returning False, leaving both tables
            ' empty and the load flags untouched.
            MMainRaceData.Rows.Clear()
            MMainDtlData.Rows.Clear()
            If fnGetMainData() = False Then
                Exit Function
            End If
            ' The data category is read from the first race row, so a successful fetch must yield
            ' at least one row.
            MDataKbn = CType(MMainRaceData.Rows(0).Item("DataKubun"), String)

            'フラグをもとに戻す
            MblnShutsubahyoLoadFlag = False
            MblnOdd1LoadFlag = False
            MblnOdd2LoadFlag = False
            MblnChakudoLoadFlag = False
            MblnZensoLoadFlag = False
            MblnYosoLoadFlag = False
            MblnKekkaLoadFlag = False
            MblnHaraiLoadFlag = False

            'ヘッダー情報表示
            sbSetHeader()

            ' The mode button is clicked only after every load flag is cleared and the header is
            ' set, so its Click handler runs after the fresh fetch.
            Select Case MMode
                Case eMode.Shutsubahyo
                    btnShutsubaHyo.PerformClick()
                Case eMode.Odds1
                    btnOdds1.PerformClick()
                Case eMode.Odds2
                    btnOdds2.PerformClick()
                Case eMode.Chakudosu
                    btnChakudosu.PerformClick()
                Case eMode.Zenso
                    btnZensoJoho.PerformClick()
                Case eMode.Yoso
                    btnYoso.PerformClick()
                Case eMode.Kekka
                    btnKekka.PerformClick()
                Case eMode.Harai
                    btnHarai.PerformClick()
            End Select

            'main処理
            If MDataKbn = "A" OrElse MDataKbn = "B" Then
                'レース中の場合
                btnKekka.Enabled = True
            ElseIf CDbl(MDataKbn) < 3 OrElse CDbl(MDataKbn) > 7 Then
                '結果、払い戻しが確定していない場合
                btnKekka.Enabled = False
                btnHarai.Enabled = False
            Else
                'ボタン制御
                btnKekka.Enabled = True
                btnHarai.Enabled = True
            End If

            ' Codes "A" and "B" enable only the result button and leave payout as it was. Numeric
            ' codes outside 3–7, such as "2" or "9", disable both buttons, while 3 through 7
            ' enable both.
            Return True
        Catch expError As Exception
            Call GsbError(expError.ToString)
            Throw expError
        Finally
            ' The cursor and layout are restored on every exit path, including the early return
            ' and a rethrown error.
            Cursor = Cursors.Default
            Me.ResumeLayout()
        End Try
    End Function

#End Region


End Class
