' Code-behind for a selection screen that hands a chosen race or horse back through public
' properties and then closes itself. Each property only reads or writes its own M-prefixed field.
' Double-clicking one of five race-name labels or five horse labels looks up an entry in
' MstcRACE_INF by the label's Tag. It then stores the result in those fields and triggers
' cmdClose, whose handler closes the form. SendForm records which kind of choice was made, so an
' object holding the form can read the matching property.
Option Strict Off
Option Explicit On

Imports AMSControl
Imports UmaJVData.JVLink_Stluct

Partial Public Class frmWNF0020
    Inherits UmaViewNext.frmUmaBase

#Region "コントロール"
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' These accessors have no checks or conversion, so values the double-click handlers assign to
    ''' the fields are exactly what the properties return.
    ''' </summary>
    Public Property Year As String
        Get
            Year = MstrYear
        End Get
        Set(value As String)
            MstrYear = value
        End Set
    End Property
    Public Property MonthDay As String
        Get
            MonthDay = MstrMonthDay

        End Get
        Set(value As String)

            MstrMonthDay = value
        End Set
    End Property
    Public Property YoubiCD As String
        Get
            YoubiCD = MstrYoubiCD
        End Get
        Set(value As String)

            MstrYoubiCD = value
        End Set
    End Property
    ''' <summary>
    ''' Set to 1 by a race-label double-click and 2 by a horse-label double-click; otherwise it
    ''' keeps whatever was last assigned.
    ''' </summary>
    Public Property SendForm As Integer
        Get
            SendForm = MintSendForm
        End Get
        Set(value As Integer)

            MintSendForm = value
        End Set
    End Property
    Public Property Datakbn As String
        Get
            Datakbn = MstrDatakbn
        End Get
        Set(value As String)

            MstrDatakbn = value
        End Set
    End Property
    Public Property RACE_ID As UmaJVData.JVLink_Stluct.RACE_ID
        Get
            RACE_ID = MstcRACE_ID
        End Get
        Set(value As UmaJVData.JVLink_Stluct.RACE_ID)

            MstcRACE_ID = value
        End Set
    End Property
    Public Property KettoNum As String
        Get
            KettoNum = MstrKettoNum
        End Get
        Set(value As String)
            MstrKettoNum = value
        End Set
    End Property
#End Region

#Region "イベント"

    ''' <summary>
    ''' レースメニュー表示Click
    ''' 照会画面をFormMode型に返し終了する
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub lblRaceNm_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lblRaceNm1.MouseDoubleClick, lblRaceNm2.MouseDoubleClick, lblRaceNm3.MouseDoubleClick, lblRaceNm4.MouseDoubleClick, lblRaceNm5.MouseDoubleClick
        ''クリック後、物差し変えないようガードを設ける。
        If GfnIsCheckWatchEvent() Then
            Exit Sub
        End If

        '左クリック以外は無視
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If

        Dim lbl As AMSLabel = DirectCast(sender, AMSLabel)

        Dim index As Integer
        ' The Tag must parse as an integer from 1 to 5 and is shifted to a zero-based index, e.g.
        ' Tag "3" reads MstcRACE_INF(2). Any other Tag leaves the fields unchanged and the form
        ' open.
        If Integer.TryParse(lbl.Tag.ToString(), index) Then
            If index > 0 AndAlso index >= 1 And index <= 5 Then
                ' Data kind and race ID come from the same entry. They are stored before
                ' PerformClick so they are already set when the close handler runs.
                MintSendForm = 1
                MstrDatakbn = MstcRACE_INF(index - 1).DataKubun
                MstcRACE_ID = MstcRACE_INF(index - 1).MstcRACE_ID
                cmdClose.PerformClick()
            End If
        End If

    End Sub

    ''' <summary>
    ''' 馬選択グリッドの馬名Clickイベント
    ''' 照会画面をFormMode型に返し終了する
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub lblUma_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lblUma1.MouseDoubleClick, lblUma2.MouseDoubleClick, lblUma3.MouseDoubleClick, lblUma4.MouseDoubleClick, lblUma5.MouseDoubleClick
        ' Unlike the race handler, this body is wrapped in Try, so any exception here goes to
        ' GsbError instead of propagating.
        Try
            ''クリック後、物差し変えないようガードを設ける。
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            '左クリック以外は無視
            If e.Button <> MouseButtons.Left Then
                Exit Sub
            End If

            Dim lbl As AMSLabel = DirectCast(sender, AMSLabel)

            Dim index As Integer
            If Integer.TryParse(lbl.Tag.ToString(), index) Then
                If index > 0 AndAlso index >= 1 And index <= 5 Then
                    ''空の場合は無視
                    If MstcRACE_INF(index - 1).KettoNum = "" Then
                        Exit Sub
                    End If
                    MintSendForm = 2
                    MstrKettoNum = MstcRACE_INF(index - 1).KettoNum
                    ' PerformClick routes through cmdClose_Click, so both selection paths close
                    ' the form the same way.
                    cmdClose.PerformClick()
                End If
            End If

        Catch ex As Exception
            Call mdlMain.GsbError(ex.ToString())

        End Try

    End Sub

    ''' <summary>
    ''' ×ClickEvent
    ''' 照会画面をFormMode型に返し終了する
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベント引数</param>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Try
            ' Closing does not clear the fields, so the values set by the handlers remain readable
            ' through the properties.
            Call Me.Close()
        Catch ex As Exception
            Call mdlMain.GsbError(ex.ToString())

        End Try
    End Sub

#End Region

End Class
