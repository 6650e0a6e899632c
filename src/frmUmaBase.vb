''' <summary>
''' Base form that wraps two overridable hooks, GfnShowFormMain and GfnReloadMain, which return True
''' unless a derived form overrides them. GfnShowForm and GfnReload run their hook again from the
''' top whenever it returns False after setting RetryFlag. GfnReload calls its hook only while
''' ReloadFlag is set, and always runs it on the interface thread. Errors are logged through
''' mdlMain.GsbError and rethrown.
''' </summary>
Public Class frmUmaBase
    Implements IShowForm

    Private MReloadFlag As Boolean = False
    Private MRetryFlag As Boolean = False

    Const RELOAD_RETRY_CNT As Integer = 5

    Public Property ReloadFlag() As Boolean
        Get
            ReloadFlag = MReloadFlag
        End Get
        Set(ByVal Value As Boolean)
            MReloadFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' これを使ってフォームが表示できれば問題はない
    ''' </summary>
    Public Overridable Function GfnShowForm() As Boolean

        Try
DORETRY:
            ' Cleared before each attempt, so another pass happens only if the hook sets it again
            ' during that attempt.
            RetryFlag = False
            If GfnShowFormMain() = True Then
                RetryFlag = False
                ' Clearing ReloadFlag makes a later GfnReload skip GfnReloadMain until the flag is
                ' set again.
                ReloadFlag = False
                Return True
            End If
            If RetryFlag Then GoTo DORETRY
            Return False
        Catch ex As Exception
            mdlMain.GsbError(ex.ToString())
            Throw ex
        End Try


    End Function

    Public Overridable Function GfnShowFormMain() As Boolean Implements IShowForm.GfnShowFormMain
        Try
            Return True
        Catch ex As Exception
            mdlMain.GsbError(ex.ToString())
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' デリゲート定義
    ''' </summary>
    Delegate Sub GsbReloadDelegate()

    ''' <summary>
    ''' メインウィンドウの一覧を再取得する[デリゲート宣言]
    ''' </summary>
    Private RefreshdgvList As New GsbReloadDelegate(AddressOf GfnReload)


    ''' <summary>
    ''' メインウィンドウの情報を更新する
    ''' </summary>
    Public Overridable Function GfnReload() As Boolean
        Try
            If InvokeRequired = True Then
                ' Runs this method again on the interface thread and waits for it to finish; its
                ' result is returned by this call.
                Return CBool(Invoke(New Func(Of Boolean)(AddressOf GfnReload)))
            Else
                ' With ReloadFlag False the hook is skipped and the call still returns True.
                If ReloadFlag Then
DORETRY:
                    ' Stays True only while the hook runs; the Finally block resets it even on an
                    ' exception or an early return.
                    GblnEvent_Flag = True
                    RetryFlag = False
                    If GfnReloadMain() = False Then
                        If RetryFlag Then GoTo DORETRY
                        Return False
                    End If
                End If
                ' Reached after a successful reload or when none was needed.
                RetryFlag = False
                ReloadFlag = False
            End If
            Return True
        Catch ex As Exception
            mdlMain.GsbError(ex.ToString())
            Throw ex
        Finally
            GblnEvent_Flag = False
        End Try


    End Function

    Overridable Function GfnReloadMain() As Boolean
        Return True


    End Function

    ''' <summary>
    ''' Set by the hooks to ask the wrappers for another attempt after returning False.
    ''' </summary>
    Public Property RetryFlag() As Boolean
        Get
            RetryFlag = MRetryFlag
        End Get
        Set(ByVal Value As Boolean)
            MRetryFlag = Value
        End Set
    End Property

   
End Class
