' Shows one lineage record. The caller sets Code first, and then GfnShowFormMain clears the text
' fields and looks the record up by that code through clsMasterCom. A match fills the creation
' date, the name with 系 appended, and a description split into one sentence per line; with no
' match, an information box is shown and False is returned.
Option Strict Off
Option Explicit On

Imports System.Text.RegularExpressions

Public Class frmDBS0080
	'フォーム共通　抽象クラスで定義してあるコードを使います。

	'=========================================================
	'   private定数宣言(アルファベット順)
	'=========================================================

	Private MstrCode As String       ''血統コード

    '=========================================================
    '   プロパティ定義(アルファベット順)
    '=========================================================

    Public Property Code() As String
        Get
            Code = MstrCode
        End Get
        Set(ByVal Value As String)
            ' The lookup in MfnSelectJV_BT_KEITO uses this value as its key, so it must be set
            ' before GfnShowFormMain runs.
            MstrCode = Value
        End Set
    End Property

    '=========================================================
    '   Publicメソッド定義(アルファベット順)
    '=========================================================
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As System.Exception
            Call GsbError(ex.ToString)
        End Try
    End Sub
	
	Public Overrides Function GfnShowFormMain() As Boolean
		
		Try 
            ''初期処理
            GfnShowFormMain = False
            Me.RetryFlag = False
            Call MsbInitForm()


            '-----------------------------
            ''主処理
            '-----------------------------
            GfnShowFormMain = MfnSelectJV_BT_KEITO()
            If GfnShowFormMain = False Then
                ' Reached when no record matched MstrCode.
                Call MsgBox("飛び先がみつかりません。", MsgBoxStyle.Information, "情報")
            End If
        Catch ex As Exception
            Throw ex
        End Try
End Function

	Private Sub MsbInitForm()
		Try 
			' Cleared first so that a failed lookup leaves no name or description on screen.
			lblName.Text = ""
			txtSetsumei.Text = ""
		Catch ex As Exception
            Throw ex
        End Try
End Sub
	
	Private Function MfnSelectJV_BT_KEITO() As Boolean
		
		Dim udtJV_BT_KEITO As UmaJVData.JVLink_Stluct.JV_BT_KEITO
		Try 
			''初期処理
			MfnSelectJV_BT_KEITO = False
			udtJV_BT_KEITO = New UmaJVData.JVLink_Stluct.JV_BT_KEITO

            Do
                ' The flag is cleared on each pass, and the lookup runs again only if it is True
                ' afterwards.
                Me.RetryFlag = False

                ' The record fields are read only when this returns True.
                If clsMasterCom.GfnSelectJV_BT_KEITO(MstrCode, udtJV_BT_KEITO, Me) Then
                    lblMakeDate.Text = GfnSetFormatMakeDate(udtJV_BT_KEITO.head.MakeDate)
                    lblName.Text = udtJV_BT_KEITO.KeitoName.Trim().ToString() & "系"

                    ' Half-width comma and period become full-width, and each period then gets a
                    ' line break. For example, "A､B｡" becomes "A、B。" followed by NewLine, and the
                    ' regex below strips that final break.
                    udtJV_BT_KEITO.KeitoEx = udtJV_BT_KEITO.KeitoEx.Trim().Replace("､", "、")
                    udtJV_BT_KEITO.KeitoEx = udtJV_BT_KEITO.KeitoEx.Replace("｡", "。")
                    udtJV_BT_KEITO.KeitoEx = udtJV_BT_KEITO.KeitoEx.Replace("。", "。" & Environment.NewLine)
                    txtSetsumei.Text = Regex.Replace(udtJV_BT_KEITO.KeitoEx, "\r?\n$", "")
                    MfnSelectJV_BT_KEITO = True
                End If

            Loop While Me.RetryFlag = True

		Catch ex As Exception
            Throw ex
        Finally
            udtJV_BT_KEITO = Nothing
        End Try
End Function
End Class
