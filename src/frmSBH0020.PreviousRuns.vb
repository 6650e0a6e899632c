' Fills the previous-runs grid and its header grid beside the entry table, loading MdtZenso
' through fnGetDataZenso only when it is empty or ReloadFlag is set. It then binds both tables,
' places the grid at 52 pixels per column with at most 18 visible, reverses the column order and
' colours cells from MdtGradeColor. MdgvEditFlg stays True throughout and is cleared in Finally.
Imports System.Math

Imports AMSBase.Cmn
Imports AMSControl

Partial Public Class frmSBH0020
    Inherits frmUmaBase

#Region "変数宣言"
    '全走情報のデータテーブル
#End Region

#Region "全走情報データ取得、表示処理"
    ''' <summary>
    ''' 全走情報の表示処理
    ''' </summary>
    ''' <argument>VBackGroundMode:バックグラウンド処理(省略可)</argument>
    ''' <returns>処理の成否</returns>
    ''' <remarks></remarks>
    Private Function fnSetZenso(Optional ByVal VBackGroundMode As Boolean = False) As Boolean
        '変数宣言
        Dim VintColumns As Integer = 0
        Dim VintColumnsSub As Integer = 0

        Try
            ' The flag is reset in Finally as well, so it is cleared even when an exception
            ' escapes.
            MdgvEditFlg = True
            '全走情報のデータテーブルが無ければ取得する
            If MdtZenso.Rows.Count = 0 OrElse ReloadFlag = True Then
                ' A failed load returns False before any grid or panel is changed.
                If fnGetDataZenso() = False Then
                    Return False
                End If
            End If

            'データグリッドビューの列の数を取得する
            VintColumns = MdtZenso.Columns.Count

            '全走情報の表示
            If VBackGroundMode = False Then
                ' Background mode skips switching the bottom panel and refreshing its grids.
                Call ChangeBottomPanel(pnlTateZensoJoho)
                dgvTateHedZensoJoho.Refresh()
                dgvTateZensoJoho.Refresh()
            End If

            '出馬表本体の全走欄パネル表示
            pnlTateShutsubahyoSub.Left = pnlTateShutsubahyoMain.Width - (52 * VintColumns)

            'データグリッドのリフレッシュ
            pnlTateShutsubahyoMain.Refresh()

            '全走情報、着順、入着系、斤量、騎手名、性別を表示
            dgvTateZensoJoho.DataSource = MdtZenso
            dgvTateHedZensoJoho.DataSource = MdtHedZenso

            ' The width is capped at 18 columns. For example, 25 columns give a width of
            ' 52*18+20=956, and the left edge sits 938 pixels left of the header.
            If VintColumns > 18 Then
                VintColumnsSub = 18
            Else
                VintColumnsSub = VintColumns
            End If

            dgvTateHedZensoJoho.Columns("ZENSOHED").DefaultCellStyle.ForeColor = Color.Black
            dgvTateHedZensoJoho.Columns("ZENSOHED").DefaultCellStyle.BackColor = Color.Silver
            dgvTateHedZensoJoho.Columns("ZENSOHED").DefaultCellStyle.SelectionForeColor = dgvTateHedZensoJoho.Columns("ZENSOHED").DefaultCellStyle.ForeColor
            dgvTateHedZensoJoho.Columns("ZENSOHED").DefaultCellStyle.SelectionBackColor = dgvTateHedZensoJoho.Columns("ZENSOHED").DefaultCellStyle.BackColor

            '全走見出しのレコード高さを変更
            For VintCounter As Integer = 0 To 4
                ' The header grid must have at least five rows, or Rows(4) throws.
                dgvTateHedZensoJoho.Rows(VintCounter).Height = 78
            Next VintCounter

            dgvTateZensoJoho.Width = 52 * (VintColumnsSub) + 20
            dgvTateZensoJoho.Left = pnlUmabanHeader.Left - (52 * (VintColumnsSub)) - 2

            '全走欄のカラム幅と表示順を設定
            For VintCounter As Integer = 1 To VintColumns
                dgvTateZensoJoho.Columns("Uma" & VintCounter.ToString).Width = 52
                ' Columns are laid out in reverse order. With 3 columns, Uma1 gets display index
                ' 2, Uma2 gets 1 and Uma3 gets 0.
                dgvTateZensoJoho.Columns("Uma" & VintCounter.ToString).DisplayIndex = VintColumns - VintCounter
            Next VintCounter


            Dim strGrade As String = ""
            Dim strJuni As String = ""
            '特殊なグレードの色を変更
            For VintCounterRow As Integer = 0 To MdtGradeColor.Rows.Count - 1
                For VintCounterColumn As Integer = 0 To MdtGradeColor.Columns.Count - 1
                    If GfnCStr(MdtGradeColor.Rows(VintCounterRow)(VintCounterColumn)) <> "" Then
                        ' Each non-empty cell must hold "grade/juni". The grade sets the back
                        ' colour and the juni sets the fore colour of the grid cell at the same
                        ' row and column.
                        strGrade = MdtGradeColor.Rows(VintCounterRow)(VintCounterColumn).ToString().Split("/"c)(0)
                        strJuni = MdtGradeColor.Rows(VintCounterRow)(VintCounterColumn).ToString().Split("/"c)(1)
                        dgvTateZensoJoho.Rows(VintCounterRow).Cells(VintCounterColumn).Style.BackColor = GfnGetGradeColor(strGrade, True)
                        dgvTateZensoJoho.Rows(VintCounterRow).Cells(VintCounterColumn).Style.ForeColor = GfnGetJuniColor(strJuni)
                    End If
                Next
            Next

            ' This needs at least one column and one row.
            dgvTateZensoJoho(VintColumns - 1, 0).Selected = True
            dgvTateZensoJoho.Select()

            MdgvEditFlg = False
            Return True

        Catch ex As Exception
            ' The error is logged and then rethrown, so callers get the exception rather than
            ' False.
            Call GsbError(ex.ToString)
            Throw ex
        Finally
            MdgvEditFlg = False
        End Try
    End Function
#End Region
End Class
