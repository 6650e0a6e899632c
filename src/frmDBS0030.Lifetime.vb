' Builds the form's designer controls in the constructor, and on disposal releases the designer
' component container before handing off to the base form's disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDBS0030
    Inherits UmaViewNext.frmUmaBase

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Upper bound 5 gives six elements, indexed 0 to 5.
    ''' </summary>
    Private MstrKyoriBetsu(5) As String

    Private MstcRACE_INF(6) As stcRACE_INF

    ' フォームオブジェクト

End Class
