Imports UmaJVData

Namespace JvLinkConnect

    ''' <summary>
    ''' The training (坂路調教) dialog: shown, it fetches the HC records of data spec SLOP from
    ''' HanroStartKey on and stores those dated HanroStartKey to HanroEndKey (yyyyMMdd), leaving out
    ''' the days HanroStartSkipKey to HanroEndSkipKey (already there) and, in DownLoadModeKetto, the
    ''' horses not in TargetKettoNo. The Show switches hide the lines that tell the dates and mode.
    ''' </summary>
    Public Class frmJvLinkHanroDll
        Inherits frmJvLinkDialog

        ''' <summary>
        ''' DownLoadModeKetto makes MfnWanted drop every HC record whose horse is not in
        ''' TargetKettoNo; DownLoadModeAll keeps all horses.
        ''' </summary>
        Public Enum geDownLoadMode
            DownLoadModeAll = 0
            DownLoadModeKetto = 1
        End Enum

        ''' <summary>
        ''' The same value frmJvLinkDll passes to JVOpen when it asks for all data from its setup
        ''' start time.
        ''' </summary>
        Private Const OPTION_SETUP As Integer = 4

        ''' <summary>
        ''' These sit below the progress label, so the constructor enlarges the client area and
        ''' moves the button down to make room.
        ''' </summary>
        Private ReadOnly lblStartDate As New Label With {.Location = New Point(12, 86), .AutoSize = True}
        Private ReadOnly lblEndDate As New Label With {.Location = New Point(12, 106), .AutoSize = True}
        Private ReadOnly lblMode As New Label With {.Location = New Point(12, 126), .AutoSize = True}

        Public Property HanroStartKey As String = ""
        Public Property HanroEndKey As String = ""
        Public Property HanroStartSkipKey As String = ""
        Public Property HanroEndSkipKey As String = ""
        Public Property TargetKettoNo As String() = {}
        Public Property DownLoadMode As geDownLoadMode = geDownLoadMode.DownLoadModeAll

        Public Property StartDateShow As Boolean = True
        Public Property EndDateShow As Boolean = True
        Public Property DownLoadModeShow As Boolean = True

        Public Sub New()
            MyBase.New("坂路調教データを取得します。")
            Controls.AddRange({lblStartDate, lblEndDate, lblMode})
            ClientSize = New Size(360, 190)
            btnClose.Top = 152
        End Sub

        Friend Overrides Function MfnExecute() As Boolean
            ' The labels are filled here rather than in the constructor because the properties are
            ' set after construction.
            lblStartDate.Text = "開始日 " & HanroStartKey
            lblEndDate.Text = "終了日 " & HanroEndKey
            lblMode.Text = If(DownLoadMode = geDownLoadMode.DownLoadModeKetto, "対象 出走馬", "対象 全馬")
            lblStartDate.Visible = StartDateShow
            lblEndDate.Visible = EndDateShow
            lblMode.Visible = DownLoadModeShow

            ' Keys are trimmed to match the trimmed KettoNum in MfnWanted. A Nothing array gives
            ' an empty set, so in Ketto mode every record is then dropped.
            Dim hstKetto As New HashSet(Of String)((If(TargetKettoNo, {})).Select(Function(k) k.Trim))
            ' Pads or cuts the start key to eight characters and adds a zero time: "" gives
            ' fourteen zeros, and "1234" gives "12340000000000".
            Dim strFrom As String = (HanroStartKey.Trim & "00000000").Substring(0, 8) & "000000"
            Dim intReadCount As Integer
            Dim intDownloadCount As Integer
            Dim strLastStamp As String = ""

            MsbShowProgress("SLOP")
            Dim intRet As Integer = MobjJvLink.JVOpen("SLOP", strFrom, OPTION_SETUP, intReadCount, intDownloadCount, strLastStamp)
            ' No matching data counts as success, so the dialog reports the fetch as finished.
            If intRet = -1 Then Return True                 ' 該当データなし
            If intRet < 0 Then Return False

            Dim clsStore As clsJvDataStore = MfnNewStore("SLOP")
            ' GfnReadAll calls this for each record and writes only those for which it returns
            ' True.
            clsStore.Filter = Function(strBuff As String) MfnWanted(strBuff, hstKetto)
            Return clsStore.GfnReadAll()
        End Function

        ''' <summary>An HC record of an asked horse, dated in the range and outside the skipped days.</summary>
        Private Function MfnWanted(ByVal VstrBuff As String, ByVal VhstKetto As HashSet(Of String)) As Boolean
            ' Non-HC records are rejected before any parsing.
            If Not VstrBuff.StartsWith("HC") Then Return False
            Dim stcHC As New JV_HC_HANRO
            stcHC.Initialize()
            stcHC.SetData(VstrBuff)
            Dim strDate As String = stcHC.ChokyoDate.Year & stcHC.ChokyoDate.Month & stcHC.ChokyoDate.Day

            If DownLoadMode = geDownLoadMode.DownLoadModeKetto AndAlso Not VhstKetto.Contains(stcHC.KettoNum.Trim) Then Return False
            ' Comparisons are ordinal, so they order dates correctly only when both sides use the
            ' same yyyyMMdd width. An empty bound leaves that side open.
            If HanroStartKey.Trim <> "" AndAlso String.CompareOrdinal(strDate, HanroStartKey.Trim) < 0 Then Return False
            If HanroEndKey.Trim <> "" AndAlso String.CompareOrdinal(strDate, HanroEndKey.Trim) > 0 Then Return False
            ' The skip range applies only when both skip keys are set, and it includes both ends.
            If HanroStartSkipKey.Trim <> "" AndAlso HanroEndSkipKey.Trim <> "" AndAlso
               String.CompareOrdinal(strDate, HanroStartSkipKey.Trim) >= 0 AndAlso String.CompareOrdinal(strDate, HanroEndSkipKey.Trim) <= 0 Then
                Return False
            End If
            Return True
        End Function

    End Class

End Namespace
