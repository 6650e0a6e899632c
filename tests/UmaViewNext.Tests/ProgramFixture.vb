Imports System.IO
Imports UmaViewNext

''' <summary>
''' The program as its start joins it, for the screen tests: the settings database (UmaNextDb) and
''' the JRA-VAN data folder in a temp folder, the sample data of the JV-Link stand-in downloaded
''' into it through JvLinkConnect, the main window open. Message boxes are answered by the test.
''' </summary>
Public Class ProgramFixture
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "umaview_" & Guid.NewGuid.ToString("N"))
    Public Main As frmUmaMain
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public Shared ReadOnly Messages As New List(Of String)
    ''' <summary>The answer the next message boxes get.</summary>
    Public Shared Answer As DialogResult = DialogResult.Yes
    Private Shared WithEvents MobjTimer As Timer

    Public Sub New()
        Cmn.clsLog = New AMSLog.AMSLog
        ' Settings database, as the first start leaves it.
        mdlUmaCmn.clsUmaDb = New AMSDatabase.AMSDatabase With {.FolderPath = Path.Combine(Folder, "UmaNextDb")}
        mdlUmaCmn.clsUmaDb.GfnDBCreate(mdlMain.APP_DBNAME)
        clsUMA_CONFIG.GfnGetFields()
        mdlUmaCmn.clsUmaDb.GfnTableCreate(clsUMA_CONFIG.TBL_NAME, clsUMA_CONFIG.AllFld)
        ' JRA-VAN data folder with the stand-in's sample data.
        ' Stored as the settings dialog stores it, ending with a separator.
        mdlUmaCmn.JRAVANDBFolder = Path.Combine(Folder, "JVDataDb") & Path.DirectorySeparatorChar
        clsUMA_CONFIG.GfnSetData(mdlUmaCmn.clsUmaDb, "環境設定", "JRA-VAN用データベース", "格納フォルダ", mdlUmaCmn.JRAVANDBFolder)
        Environment.SetEnvironmentVariable("JVLINK_DATA_DIR", SampleData())
        LoadData()
        mdlUmaCmn.GfnGetConfigData()
        ' The program reads International.xml next to the exe (here the test host).
        File.Copy(Path.Combine(SampleData(), "..", "..", "..", "src", "International.xml"), Path.Combine(Application.StartupPath, "International.xml"), True)
        mdlUmaCmn.GsbGetJpnGradeData()
        StartAnswering()
        Main = New frmUmaMain
        mdlMain.GfrmUmaMain = Main
        Main.Show()
        DoEvents()
    End Sub

    ''' <summary>Creates the data folder and downloads the stand-in's data into it, as menu ダウンロード does.</summary>
    Public Shared Sub LoadData()
        Using dlg As New JvLinkConnect.frmJvLinkDll
            dlg.DbPath = mdlUmaCmn.JRAVANDBFolder
            dlg.GfnDatabaseCheck()
            mdlUmaCmn.GfnInitDBInfo(mdlUmaCmn.clsJvnDb, mdlMain.APP_NAME, mdlUmaCmn.JRAVANDBFolder, mdlMain.APP_NAME, 0)
            mdlMain.GfnAddIndex_JRAVAN()
            dlg.Show()
            WaitFor(Function() dlg.DownLoadExecuteResult, 60)
        End Using
    End Sub

    ''' <summary>stubs/JVLink/data of the checkout.</summary>
    Public Shared Function SampleData() As String
        Dim dirCur As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(dirCur.FullName, "stubs", "JVLink", "data"))
            dirCur = dirCur.Parent
        Loop
        Return Path.Combine(dirCur.FullName, "stubs", "JVLink", "data")
    End Function

    Public Shared Sub DoEvents()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>Pumps messages until VfncDone is True (or the time is up); returns its last value.</summary>
    Public Shared Function WaitFor(ByVal VfncDone As Func(Of Boolean), Optional ByVal VintSeconds As Integer = 15) As Boolean
        Dim dteEnd As DateTime = Now.AddSeconds(VintSeconds)
        Do Until VfncDone() OrElse Now > dteEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return VfncDone()
    End Function

    ''' <summary>The front open page of the main window of type T, or else an open form of type T, or Nothing.</summary>
    Public Function Page(Of T As Form)() As T
        Dim frmPage As T = Main.SpcMain.Panel2.Controls.OfType(Of T).Where(Function(f) Not f.IsDisposed).FirstOrDefault
        Return If(frmPage, Application.OpenForms.OfType(Of T).LastOrDefault)
    End Function

    ''' <summary>The names of the pages open in the main window.</summary>
    Public Function PageNames() As List(Of String)
        Return Main.SpcMain.Panel2.Controls.Cast(Of Control).Select(Function(c) c.Name).ToList
    End Function

    ''' <summary>Closes the front pages (menu 閉じる) down to the first one named in VlstBefore.</summary>
    Public Sub ClosePages(ByVal VlstBefore As List(Of String))
        Do While Main.SpcMain.Panel2.Controls.Count > 0 AndAlso Not VlstBefore.Contains(Main.SpcMain.Panel2.Controls(0).Name)
            Dim ctlFront As Control = Main.SpcMain.Panel2.Controls(0)
            Main.TlStrpLblExitMenu.PerformClick()
            If Main.SpcMain.Panel2.Controls.Contains(ctlFront) Then Exit Do
        Loop
    End Sub

    Private Shared Sub StartAnswering()
        If MobjTimer IsNot Nothing Then Return
        MobjTimer = New Timer With {.Interval = 50}
        MobjTimer.Start()
    End Sub

    ''' <summary>
    ''' Answers Mono's message box forms (they run their own modal loop) with Answer, and closes
    ''' the JV-Link dialogs once their fetch is done, as the user would.
    ''' </summary>
    Private Shared Sub MobjTimer_Tick(sender As Object, e As EventArgs) Handles MobjTimer.Tick
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToArray
            Dim dlgJvLink = TryCast(frmOpen, JvLinkConnect.frmJvLinkDialog)
            If dlgJvLink IsNot Nothing AndAlso dlgJvLink.Modal AndAlso dlgJvLink.DownLoadExecuteResult Then dlgJvLink.Close()
            If frmOpen.GetType.Name = "MessageBoxForm" AndAlso frmOpen.Visible Then
                Dim fldText = frmOpen.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(fldText Is Nothing, frmOpen.Text, CStr(fldText.GetValue(frmOpen))))
                frmOpen.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Main IsNot Nothing AndAlso Not Main.IsDisposed Then Main.Dispose()
        Environment.SetEnvironmentVariable("JVLINK_DATA_DIR", Nothing)
    End Sub

End Class

''' <summary>The screen tests share one program (one UI thread, one data folder).</summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
