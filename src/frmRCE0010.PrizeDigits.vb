' Blanks out leading zero digits in two amount displays and classifies a track code into one of
' three course kinds. sbZeroHide hides the two highest digit labels of each amount when they read
' "0", shrinking that amount's arrow label by their widths. It blanks the lower digit labels
' instead. Each amount has its own width tally, so one amount's hidden digits never shrink the
' other's arrow.
Partial Public Class frmRCE0010
    Inherits UmaViewNext.frmUmaBase

#Region "プライベートメソッド"

    '-------------------------------------------------
    ' 賞金 ゼロ桁 表示制御
    '-------------------------------------------------
    Private Sub sbZeroHide()

        ' Reused for both arrow resizes.
        Dim buff As Size

        Try
            Dim iSub As Integer

            ' Running width to cut from the main amount's arrow. Each hidden digit label adds its
            ' width minus 1.
            iSub = 0
            '
            '本賞金表示制御
            '
            If lblHonshokin7.Text = "0" Then
                '本賞金除外
                '(7桁分)
                iSub = lblHonshokin7.[Size].Width - 1     '矢印1文字分減らす
                '非表示化
                lblHonshokin7.Visible = False
            End If


            ' Tested on its own text only, not on whether digit 7 was hidden.
            If lblHonshokin6.Text = "0" Then
                '本賞金除外
                '(6桁分)
                iSub = iSub + (lblHonshokin6.[Size].Width - 1)     '矢印1文字分減らす
                '非表示化
                lblHonshokin6.Visible = False
            End If

            ' Lower digits are emptied rather than hidden, so they keep their place and add
            ' nothing to the width cut.
            If lblHonshokin5.Text = "0" Then
                '表示除外
                lblHonshokin5.Text = ""
            End If

            If lblHonshokin4.Text = "0" Then
                '表示除外
                lblHonshokin4.Text = ""
            End If

            If lblHonshokin3.Text = "0" Then
                '表示除外
                lblHonshokin3.Text = ""
            End If

            If lblHonshokin2.Text = "0" Then
                '表示除外
                lblHonshokin2.Text = ""
            End If

            If lblHonshokin1.Text = "0" Then
                '表示除外
                lblHonshokin1.Text = ""
            End If


            ' For example, if both top digit labels are 20 wide, the cut is 19 + 19 = 38, and an
            ' arrow 100 wide becomes 62 with its height unchanged.
            If iSub > 0 Then
                '矢印サイズ変更
                buff = New Size(lblHonshokin.Size.Width - iSub, lblHonshokin.Size.Height)
                lblHonshokin.Size = buff
            End If

            ' Cleared so the added amount's arrow is cut only by its own hidden digits.
            iSub = 0

            '
            '付加賞金表示制御
            '
            If lblFukashokin5.Text = "0" Then
                '付加賞金除外
                '(5桁分)
                iSub = lblFukashokin5.[Size].Width - 1     '矢印1文字分減らす
                '非表示化
                lblFukashokin5.Visible = False
            End If

            If lblFukashokin4.Text = "0" Then
                '付加賞金除外
                '(4桁分)
                iSub = iSub + (lblFukashokin4.[Size].Width - 1)     '矢印1文字分減らす
                '非表示化
                lblFukashokin4.Visible = False
            End If

            If lblFukashokin3.Text = "0" Then
                '表示除外
                lblFukashokin3.Text = ""
            End If

            If lblFukashokin2.Text = "0" Then
                '表示除外
                lblFukashokin2.Text = ""
            End If

            If lblFukashokin1.Text = "0" Then
                '表示除外
                lblFukashokin1.Text = ""
            End If

            ' Skipped when neither top added digit was hidden.
            If iSub > 0 Then
                '矢印サイズ変更
                buff = New Size(lblFukaShokin.Size.Width - iSub, lblFukaShokin.Size.Height)
                lblFukaShokin.Size = buff
            End If

        Catch ex As Exception
            ' Logs the full exception text, then passes the exception to the caller.
            GsbError(ex.ToString)
            Throw ex
        Finally
            buff = Nothing
        End Try

    End Sub

#End Region

    '-----------------------------------------------------------------------------------
    ' コース種別取得
    '-----------------------------------------------------------------------------------
    Private Function fnChkTrack(ByVal pstrTrackCd As String)

        Dim strCourseKeisyou As String = ""

        Try

            ' Compared as strings, not numbers. "15" gives "1", "51" gives "3", and "30" gives
            ' "2".
            Select Case (pstrTrackCd)

                ' 芝
                Case Is <= "22"
                    strCourseKeisyou = "1"

                    ' 障害
                Case Is >= "51"
                    strCourseKeisyou = "3"

                    ' それ以外
                Case Else
                    strCourseKeisyou = "2"

            End Select

            ' No return type is declared, so the "1", "2" or "3" string comes back as Object.
            Return strCourseKeisyou

        Catch ex As Exception
            'etc Exception   
            GsbError(ex.ToString)
            Throw ex
        End Try

    End Function

End Class
