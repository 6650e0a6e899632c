' Version dialog that fills its labels on load from fixed strings, the assembly version and the
' JV-Link version, which it reads through a temporary JvLinkConnect form. If anything in the load
' throws, the exception is logged through Cmn and the dialog closes itself; the OK button also
' closes it.
Imports AMSBase
Imports JvLinkConnect.frmJvLinkSokuhouDll
Public Class frmUmaVersion

    Private Const mstrUmaViewNext As String = "馬見Next"
    Private Const mstrVersionText01 As String = "［バージョン情報］"
    Private Const mstrVersionText02 As String = "バージョン　"
    Private Const mstrWarningText As String = "警告："
    Private Const mstrAppCopyRight As String = "Copyright (C) Sample Works 2017"
    Private Const mstrAppCompanyURL As String = "http://www.sample-works.example/"
    Private Const mstrAppWarning01 As String = "この製品は、日本国著作権法および国際条約により保護されています。"
    Private Const mstrAppWarning02 As String = "この製品は、フリーウェアですので、誰でも無料で自由に使用できます。"
    Private Const mstrJvLinkVersion As String = "JV-Linkバージョン　"

    ' フォームロード
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The helper form is created only to read JvLinkVersion, and it is closed before any
            ' label is set.
            Dim objJvLinkConnect As New JvLinkConnect.frmJvLinkSokuhouDll
            Dim strJvLinkVersion As String = objJvLinkConnect.JvLinkVersion
            objJvLinkConnect.Close()

            'フォームタイトルを設定
            Me.Text = mstrUmaViewNext & mstrVersionText01

            ' キャプション設定
            lblAppTitle.Text = mstrUmaViewNext
            lblAppVersion.Text = mstrVersionText02 & My.Application.Info.Version.ToString
            lblAppDescription.Text = mstrAppCopyRight & Environment.NewLine & _
                                                                 mstrAppCompanyURL
            lblWarningTitle.Text = mstrWarningText
            lblWarning.Text = mstrAppWarning01 & Environment.NewLine & _
                                        mstrAppWarning02
            ' The first two characters, the third and the last are each parsed as integers, so a
            ' four-character "0123" becomes "1.2.3". A string shorter than three characters, or
            ' one with non-digits in those places, throws and goes to the catch.
            lblJvLinkVersion.Text = mstrJvLinkVersion & Integer.Parse(strJvLinkVersion.Substring(0, 2)) & "." & Integer.Parse(strJvLinkVersion.Substring(2, 1)) & "." & Integer.Parse(strJvLinkVersion.Substring(strJvLinkVersion.Length - 1, 1))

        Catch excp As Exception
            ' The full exception text is logged, then the dialog closes instead of being shown.
            Cmn.GsbOutputLogError(excp.ToString)
            Me.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Close()

        Catch excp As Exception
            Cmn.GsbOutputLogError(excp.ToString)
            Exit Sub
        End Try

    End Sub
End Class
