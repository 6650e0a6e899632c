Namespace JvLinkConnect

    ''' <summary>
    ''' The real-time (速報) dialog: shown, it fetches the real-time data of SokuhouKey
    ''' (JVRTOpen / JVRead / JVClose) into the tables: in ebgwSokuhou the whole day's 0B1x data of a
    ''' date key (yyyyMMdd), in singleSokuhouMode one race's odds (0B31-0B36) of a race key
    ''' (yyyyMMdd + 場 + 回 + 日目 + レース番号). Its check box is the "receive automatically"
    ''' setting, which the caller passes in and reads back.
    ''' </summary>
    Public Class frmJvLinkSokuhouDll
        Inherits frmJvLinkDialog

        Public Enum gebgwExec
            ebgwSokuhou = 0
            singleSokuhouMode = 1
        End Enum

        ''' <summary>馬体重, 成績, タイム型マイニング, 開催情報, 出走馬名表～, 対戦型マイニング.</summary>
        Private Shared ReadOnly DAY_SPECS() As String = {"0B11", "0B12", "0B13", "0B14", "0B15", "0B17"}
        ''' <summary>単複枠, 馬連, ワイド, 馬単, 3連複, 3連単 のオッズ.</summary>
        Private Shared ReadOnly RACE_SPECS() As String = {"0B31", "0B32", "0B33", "0B34", "0B35", "0B36"}

        Private ReadOnly chkAuto As New CheckBox With {.Location = New Point(12, 86), .Size = New Size(336, 20), .Text = "速報データを自動で受信する"}

        Public Property SokuhouKey As String = ""
        Public Property SokuhouKubun As gebgwExec = gebgwExec.ebgwSokuhou

        Public Property AutoSokuhou As Boolean
            Get
                Return chkAuto.Checked
            End Get
            Set(value As Boolean)
                chkAuto.Checked = value
            End Set
        End Property

        ''' <summary>JV-Link's version text (m_JVLinkVersion, e.g. "0480").</summary>
        Public ReadOnly Property JvLinkVersion As String
            Get
                Return CStr(MobjJvLink.m_JVLinkVersion)
            End Get
        End Property

        Public Sub New()
            MyBase.New("速報データを取得します。")
            Controls.Add(chkAuto)
        End Sub

        Friend Overrides Function MfnExecute() As Boolean
            Dim strSpecs() As String = If(SokuhouKubun = gebgwExec.singleSokuhouMode, RACE_SPECS, DAY_SPECS)
            If SokuhouKubun = gebgwExec.singleSokuhouMode Then lblTitle.Text = "オッズを取得します。"

            For Each strSpec As String In strSpecs
                MsbShowProgress(strSpec)
                Dim intRet As Integer = MobjJvLink.JVRTOpen(strSpec, SokuhouKey)
                If intRet = -1 Then Continue For            ' 該当データなし
                If intRet < 0 Then Return False

                Dim blnRead As Boolean = MfnNewStore(strSpec).GfnReadAll()
                MobjJvLink.JVClose()
                If Not blnRead Then Return False
            Next
            Return True
        End Function

    End Class

End Namespace
