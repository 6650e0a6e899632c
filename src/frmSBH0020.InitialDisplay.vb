' Loads and shows the race-entry view. GfnShowFormMain calls fnInitLoad, which sets MMode, fills
' MMainRaceData and then loads the chakudo and zenso data, returning False at the first step that
' fails. The two grids show the link cursor only over non-empty cells.
Imports UmaJVData
Imports AMSBase

Partial Public Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

#Region "データグリッドビュー全般イベント"
    ''' <summary>
    ''' データグリッドビュー マウスが他のセルに移動したときに発生するイベント
    ''' </summary>
    Private Sub dgvTateKekka_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateKekka.CellMouseEnter
        Try
            If Me.dgvTateKekka.Rows.Count < e.RowIndex Then
                Exit Sub
            End If
            If Me.dgvTateKekka.Columns.Count < e.ColumnIndex Then
                Exit Sub
            End If
            ' Row index -1 is the column header row, which never shows the link cursor.
            If e.RowIndex = -1 Then
                Exit Sub
            End If

            ' Only rows 1 and 2 can show the link cursor, and only when the cell's text is
            ' non-empty; a blank cell in row 1 or any cell in row 0 gets the normal cursor.
            If {1, 2}.Contains(e.RowIndex) Then
                If Cmn.GfnCStr(dgvTateKekka.Rows(e.RowIndex).Cells(dgvTateKekka.Columns(e.ColumnIndex).Name).Value) = "" Then
                    GsbSetLinkCursor(Me.dgvTateKekka, False)
                Else
                    GsbSetLinkCursor(Me.dgvTateKekka, True)
                End If
            Else
                GsbSetLinkCursor(Me.dgvTateKekka, False)
            End If
        Catch ex As Exception
            ' Errors in the mouse event are reported here and are not passed on.
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' データグリッドビュー マウスが他のセルに移動したときに発生するイベント
    ''' </summary>
    Private Sub dgvTateZensoJoho_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateZensoJoho.CellMouseEnter
        Try
            If Me.dgvTateZensoJoho.Rows.Count < e.RowIndex Then
                Exit Sub
            End If
            If Me.dgvTateZensoJoho.Columns.Count < e.ColumnIndex Then
                Exit Sub
            End If
            If e.RowIndex = -1 Then
                Exit Sub
            End If

            ' Every data row of this grid can show the link cursor; only cell emptiness decides.
            If Cmn.GfnCStr(dgvTateZensoJoho.Rows(e.RowIndex).Cells(dgvTateZensoJoho.Columns(e.ColumnIndex).Name).Value) = "" Then
                GsbSetLinkCursor(Me.dgvTateZensoJoho, False)
            Else
                GsbSetLinkCursor(Me.dgvTateZensoJoho, True)
            End If
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' 呼出し元からの実行メソッド
    ''' </summary>
    ''' <returns>True=正常終了、False=異常終了</returns>
    Public Overrides Function GfnShowFormMain() As Boolean
        Try
            If Not fnInitLoad() Then
                Return False
            End If

            Return True
        Catch ex As Exception
            ' The error is logged, then rethrown, so the caller still sees the failure.
            Cmn.GsbOutputLogError(ex.ToString)
            Throw ex
        Finally
        End Try
    End Function

    ''' <summary>
    ''' 初期表示処理
    ''' </summary>
    ''' <returns>True=正常終了、False=異常終了</returns>
    Private Function fnInitLoad() As Boolean

        Try
            MMode = eMode.Shutsubahyo

            If Not fnGetMainData() Then
                'メインデータを読込み
                Return False
            End If

            ' An empty main race table counts as failure, so the chakudo and zenso loads below are
            ' skipped.
            If MMainRaceData.Rows.Count = 0 Then
                Return False
            End If

            ' The chakudo data loads before the zenso data.
            If Not fnGetDataChakudo() Then Return False
            If Not fnGetDataZenso() Then Return False

            Return True
        Catch ex As Exception
            Cmn.GsbOutputLogError(ex.ToString)
            Throw ex
        Finally
        End Try
    End Function

End Class
