Imports System.IO
Imports System.Text
Imports Xunit

' JvLinkConnect through its own dialogs, with the JV-Link stand-in (stubs/JVLink) serving files of
' a temp folder (JVLINK_DATA_DIR) into a temp database folder.
Public Class JvLinkConnectTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own data and database folders from a fresh GUID, so no test sees
    ''' another's files; Dispose deletes both if they exist.
    ''' </summary>
    Private ReadOnly MstrData As String = Path.Combine(Path.GetTempPath(), "jvdata_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly MstrDb As String = Path.Combine(Path.GetTempPath(), "jvdb_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(MstrData)
        Environment.SetEnvironmentVariable("JVLINK_DATA_DIR", MstrData)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("JVLINK_DATA_DIR", Nothing)
        If Directory.Exists(MstrData) Then Directory.Delete(MstrData, True)
        If Directory.Exists(MstrDb) Then Directory.Delete(MstrDb, True)
    End Sub

    ''' <summary>
    ''' The race key goes to byte position 12, which is why the tests read it back with
    ''' Substring(11, 16); every other field is the same in each call.
    ''' </summary>
    Private Shared Function RA(ByVal VstrRace As String) As String
        Return Rec(1272, 1, "RA7", 4, "20261201", 12, VstrRace)
    End Function

    Private Sub WriteData(ByVal VstrName As String, ByVal ParamArray VstrLines() As String)
        ' Written without a byte order mark, so the first record starts at the file's first byte.
        File.WriteAllLines(Path.Combine(MstrData, VstrName), VstrLines, New UTF8Encoding(False))
    End Sub

    ''' <summary>The records of a table, in primary key order.</summary>
    Private Function Records(ByVal VstrTable As String) As List(Of String)
        Dim clsDb As New AMSDatabase.AMSDatabase With {.FolderPath = MstrDb}
        Dim lstRec As New List(Of String)
        Dim strRec As String = ""
        ' The first read takes key 0 with an empty key in READ_KEY_EQUAL mode, each later one uses
        ' NEXT, and the loop stops at the first non-zero result, so an empty table gives an empty
        ' list.
        Dim intMode As AmsDb.AmsDb.READMODE = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL
        Do While clsDb.GfnDataSelect(VstrTable, 0, {}, AmsDb.AmsDb.COMPPARE.EQUAL, intMode, strRec) = 0
            lstRec.Add(strRec)
            intMode = AmsDb.AmsDb.READMODE.NEXT
        Loop
        Return lstRec
    End Function

    ''' <summary>Shows the dialog (its fetch runs when it is shown) and closes it when done.</summary>
    Private Shared Sub RunDialog(ByVal VfrmDialog As JvLinkConnect.frmJvLinkDialog)
        ' Show rather than ShowDialog keeps control here, and WaitFor pumps messages so the fetch
        ' can advance; if DownLoadExecuteResult never turns True the dialog is still closed after
        ' the timeout.
        VfrmDialog.Show()
        WaitFor(Function() VfrmDialog.DownLoadExecuteResult)
        VfrmDialog.Close()
        VfrmDialog.Dispose()
    End Sub

    Private Shared Sub WaitFor(ByVal VfncDone As Func(Of Boolean))
        ' Gives up after 15 seconds without raising, so callers check the outcome themselves.
        Dim dteEnd As DateTime = Now.AddSeconds(15)
        Do Until VfncDone() OrElse Now > dteEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub DatabaseCheck_CreatesTheDatabaseTheProgramExpects()
        Dim frmJv As New JvLinkConnect.frmJvLinkDll With {.DbPath = MstrDb}
        Assert.True(frmJv.GfnDatabaseCheck())
        Assert.Equal(0, frmJv.DbAmsErrCode)

        Dim clsDb As New AMSDatabase.AMSDatabase With {.FolderPath = MstrDb}
        ' Starts at -99 so the assert below proves GfnCheckDBInfo set it to 0.
        Dim intErr As Integer = -99
        Assert.True(clsDb.GfnCheckDBInfo("馬見Next", intErr))
        Assert.Equal(0, intErr)
        ' a table with its added index (training by horse)
        Assert.Equal(0, clsDb.GfnDataWrite("JV_HC_HANRO", Rec(60, 1, "HC1", 12, "0", 13, "20261120", 21, "0600", 25, "2023100001"), True))
        Dim stcIndex As New UmaJVData.JV_HC_HANRO_INDEX_1
        stcIndex.Initialize()
        stcIndex.KettoNum = "2023100001"
        ' The key holds the horse number written above, so a 0 from the select on key 1 shows the
        ' record is reachable through that index.
        stcIndex.SetIndex()
        Assert.Equal(0, clsDb.GfnDataSelect("JV_HC_HANRO", 1, stcIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQUAL, 0, ""))
    End Sub

    <Fact>
    Public Sub Download_StoresByKind_AndNextTimeOnlyNewerFiles()
        ' The colours text at position 169 is expected back as a FUKU_IMG record that starts with
        ' that text and a space.
        Dim strSE As String = Rec(555, 1, "SE7", 12, "2026120105010101", 29, "01", 31, "2023100001", 41, "テスト馬名", 169, "赤，白星")
        WriteData("RACE_20261201093000.txt", RA("2026120105010101"), strSE)
        WriteData("DIFF_20261201100000.txt", Rec(1609, 1, "UM1", 12, "2023100001"))
        ' The first run reads both files: the race file yields the RA and SE records, the diff
        ' file the UM record.
        RunDialog(New JvLinkConnect.frmJvLinkDll With {.DbPath = MstrDb})

        Assert.Single(Records("JV_RA_RACE"))
        Assert.Single(Records("JV_UM_UMA"))
        Dim stcSE As New UmaJVData.JV_SE_RACE_UMA
        stcSE.SetData(Records("JV_SE_RACE_UMA")(0))
        Assert.Equal("テスト馬名", stcSE.Bamei.Trim)
        Assert.Contains(Records("FUKU_IMG"), Function(r) r.StartsWith("赤，白星 "))

        ' The old file changes (must not be read again); a newer file comes.
        WriteData("RACE_20261201093000.txt", RA("2026120105010103"))
        WriteData("RACE_20261202093000.txt", RA("2026120105010102"))
        ' A new dialog on the same MstrDb: the first run's records stay, and only the file with
        ' the later timestamp in its name is expected to be read.
        Dim frmJv As New JvLinkConnect.frmJvLinkDll With {.DbPath = MstrDb}
        RunDialog(frmJv)

        Assert.True(frmJv.DownLoadExecuteResult)
        ' Expected: race ...01 from the first run and ...02 from the new file, in key order; ...03
        ' from the rewritten old file must be absent.
        Assert.Equal({"2026120105010101", "2026120105010102"}, Records("JV_RA_RACE").Select(Function(r) r.Substring(11, 16)).ToArray)
    End Sub

    <Fact>
    Public Sub Sokuhou_StoresTheDaysRealTimeData()
        WriteData("0B11_20261212.txt", Rec(847, 1, "WH1", 12, "2026121205050101", 36, "01"))
        WriteData("0B12_20261212.txt", RA("2026121205050101"))
        ' SokuhouKey 20261212 matches the date in both file names; one WH and one RA record are
        ' expected from them.
        Dim frmSoku As New JvLinkConnect.frmJvLinkSokuhouDll With {.DbPath = MstrDb, .SokuhouKey = "20261212",
            .SokuhouKubun = JvLinkConnect.frmJvLinkSokuhouDll.gebgwExec.ebgwSokuhou}
        RunDialog(frmSoku)

        Assert.True(frmSoku.DownLoadExecuteResult)
        Assert.Single(Records("JV_WH_BATAIJYU"))
        Assert.Single(Records("JV_RA_RACE"))
    End Sub

    <Fact>
    Public Sub Hanro_StoresOnlyTheAskedHorsesInTheDateRange()
        ' Only the first record qualifies: the second is another horse, and the third (20261010)
        ' lies before HanroStartKey 20261101.
        WriteData("SLOP_20261130000000.txt",
                  Rec(60, 1, "HC1", 12, "0", 13, "20261120", 21, "0600", 25, "2023100001"),
                  Rec(60, 1, "HC1", 12, "0", 13, "20261120", 21, "0610", 25, "2023100002"),
                  Rec(60, 1, "HC1", 12, "0", 13, "20261010", 21, "0600", 25, "2023100001"))
        RunDialog(New JvLinkConnect.frmJvLinkHanroDll With {.DbPath = MstrDb, .HanroStartKey = "20261101", .HanroEndKey = "20261201",
            .DownLoadMode = JvLinkConnect.frmJvLinkHanroDll.geDownLoadMode.DownLoadModeKetto, .TargetKettoNo = {"2023100001"}})

        Dim lstHC As List(Of String) = Records("JV_HC_HANRO")
        Assert.Single(lstHC)
        ' Substring(12, 12) covers byte positions 13 to 24, the date written at 13 and the time at
        ' 21, giving 202611200600.
        Assert.Equal("202611200600", lstHC(0).Substring(12, 12))
    End Sub

    <Fact>
    Public Sub WatchEvent_RaisesItsEventsAndStoresTheEventsData()
        Dim lstRaised As New List(Of String)
        WriteData("0B12_2026121205050111.txt", Rec(719, 1, "HR2", 12, "2026121205050111"))
        Dim frmWatch As New JvLinkConnect.frmJvWatchEvent With {.DbPath = MstrDb, .WaitFormShow = False}
        AddHandler frmWatch.JvRealTimeWaitFormOpenEvent, Sub(s, e, strName) lstRaised.Add("open " & strName)
        ' EventStatus is read inside the handler, so the entry holds its value at the moment the
        ' event was raised.
        AddHandler frmWatch.JvRealTimeEvent, Sub(s, e, strName, strId) lstRaised.Add(strName & " " & strId & " " & frmWatch.EventStatus)
        AddHandler frmWatch.JvRealTimeWaitFormCloseEvent, Sub(s, e, strName) lstRaised.Add("close " & strName)
        Assert.True(frmWatch.GfnDatabaseCheck())
        frmWatch.Show()
        frmWatch.Hide()
        Assert.True(frmWatch.GfnReceiveStart())

        ' An empty file whose name carries the event kind JVEvtPay and the key of the 0B12 file
        ' written above; it is expected to be removed once handled.
        WriteData("EVENT_JVEvtPay_2026121205050111.txt")
        WaitFor(Function() lstRaised.Count >= 3)
        frmWatch.GfnReceiveEnd()
        frmWatch.Close()

        Assert.Equal({"open JVEvtPay", "JVEvtPay 0B12 False", "close JVEvtPay"}, lstRaised.ToArray)
        Assert.Single(Records("JV_HR_PAY"))
        Assert.False(File.Exists(Path.Combine(MstrData, "EVENT_JVEvtPay_2026121205050111.txt")))
    End Sub

End Class
