' Lays out the vertical placing-count grid. It loads the counts when the table is empty or a
' reload is requested, binds them and a header table to two grids, then sizes the columns and
' orders them right to left. MdgvEditFlg is set during layout and cleared in Finally, even on
' failure.
Imports AMSBase.mdlProjectSetting
Imports JVData_Struct
Imports AMSControl.ConstantValue
Imports UmaViewNext_DataBase
Imports AMSPrint.PrintForm
Imports AMSPrint.DataGridPrint
Imports UmaViewNext.UmaViewNext_DataBase.SE_DATA
Imports UmaViewNext.UmaViewNext_DataBase.SE_SENGOKU_DATA
Imports AMSLog.LogFile
Partial Public Class frmSBH0020
    Inherits frmUmaBase



#Region "着度数縦"
    ''' <summary>
    ''' VBackGroundMode True skips swapping the bottom panel. Returns False only when loading fails;
    ''' other errors are logged and rethrown.
    ''' </summary>
    Private Function fnSetChakudo(Optional VBackGroundMode As Boolean = False) As Boolean
        Dim iColCnt As Integer = 0          '全体の列数
        Dim iDspColCnt As Integer = 0       '画面内に表示する列数
        Try
            'フラグON
            MdgvEditFlg = True
            '着度数をセットする
            If MdtChakudosu.Rows.Count = 0 OrElse ReloadFlag Then
                If Not fnGetDataChakudo() Then Return False
            End If
            '列数の取得
            iColCnt = MdtChakudosu.Columns.Count
            '下部表示パネルの変更
            If VBackGroundMode = False Then Call ChangeBottomPanel(pnlTateChakudosu)
            '画面用パネルの位置指定
            pnlTateShutsubahyoSub.Left = pnlTateShutsubahyoMain.Width - 52 * iColCnt
            Call pnlTateShutsubahyoMain.Refresh()
            'グリッドビューにデータソースをセットする
            dgvTateChakudosu.DataSource = MdtChakudosu
            dgvTateHedChakudosu.DataSource = MdtHedChakudosu
            '列の設定
            iDspColCnt = iColCnt
            ' At most 18 columns are shown at once. For example, 20 columns give a width of
            ' 52*18+3 = 939 and a Left of header Left - 938, placing the grid's right edge beside
            ' pnlUmabanHeader.
            If iColCnt > 18 Then iDspColCnt = 18
            dgvTateHedChakudosu.Columns("CHAKUHED").Width = 50
            dgvTateHedChakudosu.Columns("CHAKUHED").DefaultCellStyle.ForeColor = Color.Black
            dgvTateHedChakudosu.Columns("CHAKUHED").DefaultCellStyle.BackColor = Color.Silver
            dgvTateHedChakudosu.Columns("CHAKUHED").DefaultCellStyle.SelectionForeColor = dgvTateHedChakudosu.Columns("CHAKUHED").DefaultCellStyle.ForeColor
            dgvTateHedChakudosu.Columns("CHAKUHED").DefaultCellStyle.SelectionBackColor = dgvTateHedChakudosu.Columns("CHAKUHED").DefaultCellStyle.BackColor
            dgvTateChakudosu.Width = 52 * iDspColCnt + 3
            dgvTateChakudosu.Left = pnlUmabanHeader.Left - 52 * iDspColCnt - 2
            For iCnt As Integer = 1 To iColCnt
                dgvTateChakudosu.Columns("Uma" & iCnt.ToString).Width = 52
                ' Reverses the order: with 20 columns, Uma1 gets display index 19 (rightmost) and
                ' Uma20 gets index 0.
                dgvTateChakudosu.Columns("Uma" & iCnt.ToString).DisplayIndex = iColCnt - iCnt
            Next
            ' Selects row 0 of the last column in collection order, then gives the grid focus.
            dgvTateChakudosu(iColCnt - 1, 0).Selected = True
            dgvTateChakudosu.Select()
            'フラグOFF
            MdgvEditFlg = False
            Return True
        Catch ex As Exception
            '例外が発生した時の処理
            Call GsbError(ex.ToString)
            ' Rethrowing means callers still receive the exception after it is logged.
            Throw ex
        Finally
            MdgvEditFlg = False
        End Try
    End Function
#End Region
End Class
