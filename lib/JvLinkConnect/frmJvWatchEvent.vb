Imports System.Reflection
Imports AMSBase

Namespace JvLinkConnect

    ''' <summary>
    ''' JV-Link's event watch (JVWatchEvent). For each event (払戻確定, 馬体重, 騎手変更, 天候馬場,
    ''' コース変更, 出走取消, 発走時刻変更) it raises JvRealTimeWaitFormOpenEvent, fetches and stores that
    ''' event's real-time data (JVRTOpen with the event's data spec and key), raises
    ''' JvRealTimeEvent with the data spec (DataId) and JvRealTimeWaitFormCloseEvent, all on the
    ''' thread of this form. EventStatus is True while the data is fetched.
    ''' </summary>
    Public Class frmJvWatchEvent
        Inherits Form

        ''' <summary>JV-Link's events and the data spec each one's key is fetched with.</summary>
        Private Shared ReadOnly EVENT_SPECS As New Dictionary(Of String, String) From {
            {"JVEvtPay", "0B12"}, {"JVEvtWeight", "0B11"}, {"JVEvtJockeyChange", "0B16"}, {"JVEvtWeather", "0B16"},
            {"JVEvtCourseChange", "0B16"}, {"JVEvtAvoid", "0B16"}, {"JVEvtTimeChange", "0B16"}}

        Public Event JvRealTimeWaitFormOpenEvent(ByVal sender As Object, ByVal e As EventArgs, ByVal EventName As String)
        Public Event JvRealTimeEvent(ByVal sender As Object, ByVal e As EventArgs, ByVal EventName As String, ByVal DataId As String)
        Public Event JvRealTimeWaitFormCloseEvent(ByVal sender As Object, ByVal e As EventArgs, ByVal EventName As String)

        Private ReadOnly lblStatus As New Label With {.Location = New Point(12, 12), .Size = New Size(296, 20), .Text = "速報データの受信を待っています。"}
        Private ReadOnly MobjJvLink As Object
        Private MblnSubscribed As Boolean
        Private MblnWatching As Boolean

        Public Property DbPath As String = ""
        Public Property JvLinkSID As String = ""
        ''' <summary>True: this form is shown while an event's data is fetched.</summary>
        Public Property WaitFormShow As Boolean = True
        ''' <summary>True while an event's data is being fetched and stored.</summary>
        Public Property EventStatus As Boolean

        Public Sub New()
            Text = "速報データ受信"
            FormBorderStyle = FormBorderStyle.FixedDialog
            ControlBox = False
            ShowInTaskbar = False
            ClientSize = New Size(320, 44)
            Controls.Add(lblStatus)
            MobjJvLink = clsJvDataStore.GfnCreateJvLink()
        End Sub

        ''' <summary>Makes the database when there is none; False when it can't be used.</summary>
        Public Function GfnDatabaseCheck() As Boolean
            Dim intErr As Integer
            Return clsDbCreate.GfnDatabaseCheck(DbPath, intErr)
        End Function

        ''' <summary>Starts (or goes on with) the watch.</summary>
        Public Function GfnReceiveStart() As Boolean
            If MblnWatching Then Return True
            If MobjJvLink.JVInit(JvLinkSID) <> 0 Then Return False
            If Not MblnSubscribed Then
                For Each strEvent As String In EVENT_SPECS.Keys
                    Dim evtJv As EventInfo = MobjJvLink.GetType().GetEvent(strEvent)
                    If evtJv Is Nothing Then Continue For
                    Dim clsSink As New clsEventSink With {.Owner = Me, .EventName = strEvent}
                    evtJv.AddEventHandler(MobjJvLink, [Delegate].CreateDelegate(evtJv.EventHandlerType, clsSink, NameOf(clsEventSink.Receive)))
                Next
                MblnSubscribed = True
            End If
            MblnWatching = (MobjJvLink.JVWatchEvent() = 0)
            Return MblnWatching
        End Function

        ''' <summary>Ends the watch.</summary>
        Public Function GfnReceiveEnd() As Boolean
            If Not MblnWatching Then Return True
            MblnWatching = False
            Return MobjJvLink.JVWatchEventClose() = 0
        End Function

        ''' <summary>Receives one JV-Link event (its key) on whatever thread JV-Link raises it.</summary>
        Private Class clsEventSink
            Public Owner As frmJvWatchEvent
            Public EventName As String
            Public Sub Receive(ByVal bstr As String)
                Owner.MsbEvent(EventName, bstr)
            End Sub
        End Class

        Private Sub MsbEvent(ByVal VstrEventName As String, ByVal VstrKey As String)
            If InvokeRequired Then
                BeginInvoke(New Action(Of String, String)(AddressOf MsbEvent), VstrEventName, VstrKey)
                Exit Sub
            End If
            If Not MblnWatching Then Exit Sub

            Dim strSpec As String = EVENT_SPECS(VstrEventName)
            RaiseEvent JvRealTimeWaitFormOpenEvent(Me, EventArgs.Empty, VstrEventName)
            EventStatus = True
            Try
                If WaitFormShow Then
                    lblStatus.Text = "速報データを受信しています。"
                    Show()
                    Refresh()
                End If
                If MobjJvLink.JVRTOpen(strSpec, VstrKey) = 0 Then
                    Call New clsJvDataStore(MobjJvLink, DbPath).GfnReadAll()
                End If
            Catch ex As Exception
                Cmn.GsbOutputLogError(ex.ToString)
            Finally
                MobjJvLink.JVClose()
                If WaitFormShow Then
                    lblStatus.Text = "速報データの受信を待っています。"
                    Hide()
                End If
                EventStatus = False
            End Try
            ' EventStatus は False に戻してから知らせる (受信中は画面の再表示を控えるため)
            RaiseEvent JvRealTimeEvent(Me, EventArgs.Empty, VstrEventName, strSpec)
            RaiseEvent JvRealTimeWaitFormCloseEvent(Me, EventArgs.Empty, VstrEventName)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then GfnReceiveEnd()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
