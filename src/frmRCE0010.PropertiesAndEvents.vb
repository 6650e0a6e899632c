' Holds a form's default-redisplay values and jump keys in private fields exposed through string
' properties, and closes the form when the user picks a jump target. Load runs fnInit and repeats
' it while it fails with RetryFlag raised. Each label double-click handler copies the clicked
' label's Tag into one field and closes the form: MChokyoshiCode, MKishuCode, MUmaCode, or
' MRaceArg split on "|". The matching Jump property then reports which target was chosen. Every
' user handler first returns early when GfnIsCheckWatchEvent is True, and passes exceptions to
' GsbError.
Option Explicit On

Partial Public Class frmRCE0010
    Inherits frmUmaBase

    '******************************************************************************
    '*                           変数宣言
    '******************************************************************************

    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property Year() As String
        Get
            ' The getter returns by assigning to the property name; the field is returned as
            ' stored, with no check or formatting. The properties below follow the same pattern.
            Year = MYear
        End Get
        Set(ByVal Value As String)
            MYear = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property MonthDay() As String
        Get
            MonthDay = MMonthDay
        End Get
        Set(ByVal Value As String)
            MMonthDay = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property JyoCD() As String
        Get
            JyoCD = MJyoCD
        End Get
        Set(ByVal Value As String)
            MJyoCD = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property Kaiji() As String
        Get
            Kaiji = MKaiji
        End Get
        Set(ByVal Value As String)
            MKaiji = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property Nichiji() As String
        Get
            Nichiji = MNichiji
        End Get
        Set(ByVal Value As String)
            MNichiji = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property RaceNum() As String
        Get
            RaceNum = MRaceNum
        End Get
        Set(ByVal Value As String)
            MRaceNum = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property JumpChokyoshiCode() As String
        Get
            ' The property name differs from its backing field. MChokyoshiCode is the field that
            ' Chokyoshimei_MouseDoubleClick fills just before closing the form.
            JumpChokyoshiCode = MChokyoshiCode
        End Get
        Set(ByVal Value As String)
            MChokyoshiCode = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property JumpKishuCode() As String
        Get
            ' Backed by MKishuCode, which Kishumei_MouseDoubleClick sets from the label Tag.
            JumpKishuCode = MKishuCode
        End Get
        Set(ByVal Value As String)
            MKishuCode = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property JumpUmaCode() As String
        Get
            ' Backed by MUmaCode, which Bamei_MouseDoubleClick sets from the label Tag.
            JumpUmaCode = MUmaCode
        End Get
        Set(ByVal Value As String)
            MUmaCode = Value
        End Set
    End Property
    '*
    '* 機能     : デフォルト画面再表示用プロパティ
    '******************************************************************************
    Public Property JumpRace() As String()
        Get
            ' The array is returned by reference as stored. lblCourseDay_MouseDoubleClick replaces
            ' it with the pieces of a "|"-separated Tag.
            JumpRace = MRaceArg
        End Get
        Set(ByVal Value As String())
            MRaceArg = Value
        End Set
    End Property

    '*
    '* 機能     : フォームの読込処理
    '******************************************************************************
    Private Sub frmRCE0010_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

Init_Err:
            ' The flag is cleared before every attempt, so a failed fnInit only loops back when
            ' RetryFlag is True again after the call. Without the reset, one retry request would
            ' make every later failure retry.
            RetryFlag = False

            '画面の初期設定
            If fnInit() = False Then
                If RetryFlag = True Then
                    ' Jumps back to the label inside the same Try. No attempt counter exists, so
                    ' the retries continue for as long as fnInit returns False with RetryFlag
                    ' True.
                    GoTo Init_Err
                Else
                    ' A failure without a retry request ends Load quietly; no message is raised
                    ' here and the form carries on loading.
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            ' Every exception in Load, including ones thrown during a retry, ends up here and
            ' stops further retries.
            GsbError(ex.ToString())
        End Try

    End Sub

    '*
    '* 機能     : ラベルダブルクリック処理
    '******************************************************************************
    Private Sub Chokyoshimei_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblG1Chokyoshimei.MouseDoubleClick, _
               lblCourseChokyoshimei.MouseDoubleClick, _
               lblG1Chokyoshimei2.MouseDoubleClick, _
               lblG1Chokyoshimei3.MouseDoubleClick, _
               lblCourseChokyoshimei2.MouseDoubleClick, _
               lblCourseChokyoshimei3.MouseDoubleClick

        Try

            ' While GfnIsCheckWatchEvent returns True, the double-click is ignored and no field
            ' changes.
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            ' Only the left button selects a target; right or middle double-clicks fall through
            ' with nothing stored.
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            ' The Finally block restores the cursor on every path, including the Exit Sub for an
            ' empty Tag, because Exit Sub inside Try still runs Finally.
            Me.Cursor = Cursors.WaitCursor

            '各所属へのジャンプキー情報設定
            Dim lstrChokyoshiCode As String = ""

            ' sender is typed Object, so Tag is read late-bound and converted implicitly to
            ' String. A Tag of Nothing becomes Nothing, and VB's = treats Nothing as equal to "",
            ' so such labels also exit below.
            lstrChokyoshiCode = sender.Tag

            If lstrChokyoshiCode = "" Then
                Exit Sub
            End If

            ' The field is written before Close, so its value is already set when the form closes.
            Me.MChokyoshiCode = lstrChokyoshiCode
            Me.Close()

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '*
    '* 機能     : ラベルダブルクリック処理
    '******************************************************************************
    Private Sub Kishumei_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblG1Kishumei.MouseDoubleClick, _
               lblCourseKishumei.MouseDoubleClick, _
               lblG1Kishumei2.MouseDoubleClick, _
               lblG1Kishumei3.MouseDoubleClick, _
               lblCourseKishumei2.MouseDoubleClick, _
               lblCourseKishumei3.MouseDoubleClick

        Try

            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim lstrKishuCode As String = ""

            ' Same late-bound Tag read as the other handlers; an empty or missing Tag leaves
            ' MKishuCode unchanged.
            lstrKishuCode = sender.Tag

            If lstrKishuCode = "" Then
                Exit Sub
            End If

            ' Only MKishuCode is written; any jump field set earlier keeps its old value.
            Me.MKishuCode = lstrKishuCode
            Me.Close()

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '*
    '* 機能     : ラベルダブルクリック処理
    '******************************************************************************
    Private Sub Bamei_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblG1Bamei.MouseDoubleClick, _
               lblCourseBamei.MouseDoubleClick, _
               lblG1Bamei2.MouseDoubleClick, _
               lblG1Bamei3.MouseDoubleClick, _
               lblCourseBamei2.MouseDoubleClick, _
               lblCourseBamei3.MouseDoubleClick


        Try

            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim lstrUmaCode As String = ""

            ' The Tag read here decides MUmaCode; labels whose Tag was never filled do nothing.
            lstrUmaCode = sender.Tag

            If lstrUmaCode = "" Then
                Exit Sub
            End If

            ' Stored before Close, like the other jump fields.
            Me.MUmaCode = lstrUmaCode
            Me.Close()

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '*
    '* 機能     : ラベルダブルクリック処理
    '******************************************************************************
    Private Sub lblCourseDay_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lblCourseDay.MouseDoubleClick, lblCourseGrade.MouseDoubleClick, lblG1Grade.MouseDoubleClick, _
               lblCourseRaceNm.MouseDoubleClick, lblG1RaceNm.MouseDoubleClick, _
               lblG1Day.MouseDoubleClick, lblCourseRaceInfo.MouseDoubleClick, lblG1RaceInfo.MouseDoubleClick

        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim lstrRaceInfo As String

            lstrRaceInfo = ""

            ' CType converts the late-bound Tag to String; a non-string Tag that cannot convert
            ' throws, and GsbError reports it.
            lstrRaceInfo = CType(sender.Tag, String)

            If lstrRaceInfo = "" Then
                Exit Sub
            End If

            ' Split keeps empty pieces. A Tag of "A||B" gives three elements "A", "", "B", and a
            ' Tag without "|" gives a one-element array.
            MRaceArg = lstrRaceInfo.Split(CChar("|"))

            Me.Close()

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '*
    '* 機能     : 閉じるボタン押下処理
    '******************************************************************************
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try

            ' Closing through this button sets no jump field, so all of them keep whatever values
            ' they already held.
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            Me.Close()
        Catch ex As Exception
            GsbError(ex.ToString())
        End Try
    End Sub

End Class
