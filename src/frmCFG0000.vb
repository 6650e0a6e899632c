''' <summary>
''' Form with item and status labels that start empty. Each setter repaints the form at once through
''' Refresh, so the new text shows immediately.
''' </summary>
Public Class frmCFG0000
    Public Sub GfnSetlblItem(ByVal VstrBuff As String)

        lblItem.Text = VstrBuff
        Me.Refresh()
    End Sub

    Public Sub GfnSetlblStatus(ByVal VstrBuff As String)

        lblState.Text = VstrBuff
        Me.Refresh()
    End Sub

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        lblItem.Text = ""
        lblState.Text = ""
        lblCount.Text = ""

    End Sub
End Class
