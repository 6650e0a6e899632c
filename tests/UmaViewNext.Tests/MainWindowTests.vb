Imports System.IO
Imports System.Text
Imports UmaViewNext

' Start-up, main window, settings, download and version through the program's own
' code on the fixture's program.
<Collection("Program")>
Public Class MainWindowTests

    ''' <summary>
    ''' One program is shared by the whole collection, so each test puts back any module-wide state
    ''' it changes.
    ''' </summary>
    Private ReadOnly P As ProgramFixture

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
    End Sub

    <Fact>
    Public Sub First_start_creates_the_settings_database_and_asks_for_the_data_folder()
        ' The module-wide settings database and data folder are saved because the test swaps in a
        ' new database; Finally restores them and reloads the settings.
        Dim clsSaved As AMSDatabase.AMSDatabase = mdlUmaCmn.clsUmaDb
        Dim strFolder As String = mdlUmaCmn.JRAVANDBFolder
        Try
            mdlUmaCmn.clsUmaDb = New AMSDatabase.AMSDatabase
            Dim intCode As Integer
            ' No UmaNextDb yet: code 4, created as mdlMain does, then every setting keeps its default.
            Assert.False(mdlUmaCmn.GfnInitDBInfo(mdlUmaCmn.clsUmaDb, "UmaViewNext", Path.Combine(P.Folder, "FirstStart"), mdlMain.APP_DBNAME, intCode))
            Assert.Equal(4, intCode)
            Assert.True(mdlUmaCmn.clsUmaDb.GfnDBCreate(mdlMain.APP_DBNAME))
            Assert.True(mdlUmaCmn.clsUmaDb.GfnTableCreate(clsUMA_CONFIG.TBL_NAME, clsUMA_CONFIG.AllFld))
            Assert.True(mdlUmaCmn.GfnGetConfigData())
            Assert.Equal("", mdlUmaCmn.JRAVANDBFolder)
            Dim intMajor, intMinor, intBuild As Integer
            Assert.True(mdlVerUp.MfnGetConfigDataVerInf(intMajor, intMinor, intBuild))
            ' With nothing stored, the version comes back with major -1 and the data folder as
            ' empty.
            Assert.Equal(-1, intMajor)
        Finally
            mdlUmaCmn.clsUmaDb = clsSaved
            mdlUmaCmn.GfnGetConfigData()
            Assert.Equal(strFolder, mdlUmaCmn.JRAVANDBFolder)
        End Try
    End Sub

    <Fact>
    Public Sub Settings_are_saved_and_read_again()
        Using frmCfg As New frmCFG0010 With {.LoadKbn = 0}
            frmCfg.Show()
            frmCfg.cmbInitDispForm.SelectedValue = 2
            frmCfg.cmbSort.SelectedValue = 1
            ' The fixture's timer answers the save confirmation with Yes; DoEvents lets it reach
            ' the box before the form is disposed.
            ProgramFixture.Answer = DialogResult.Yes
            frmCfg.cmdSave.PerformClick()
            ProgramFixture.DoEvents()
        End Using
        Assert.True(mdlUmaCmn.GfnGetConfigData())
        Assert.Equal(2, mdlUmaCmn.InitDispForm)
        Assert.Equal(1, mdlUmaCmn.SearchSort)
        Dim strValue As String = ""
        ' Read straight from the config table as well: SelectedValue 2 is stored as the text "2".
        clsUMA_CONFIG.GfnGetString(mdlUmaCmn.clsUmaDb, "環境設定", "起動時表示画面", "画面", "", strValue)
        Assert.Equal("2", strValue)
        ' first save, no data folder on record yet: a folder that cannot be made is refused with a message
        Dim strFolder As String = mdlUmaCmn.JRAVANDBFolder
        ' Both are restored in Finally, whatever the refused save left in them.
        Dim blnConverted As Boolean = mdlMain.GblnDBConverFlg
        ' An empty file, so a folder below NotAFolder cannot be created.
        File.WriteAllText(Path.Combine(P.Folder, "NotAFolder"), "")
        Try
            mdlUmaCmn.JRAVANDBFolder = ""
            Using frmCfg As New frmCFG0010 With {.LoadKbn = 1}
                frmCfg.Show()
                frmCfg.txtFolder.Text = Path.Combine(P.Folder, "NotAFolder", "JVDataDb")
                frmCfg.cmdSave.PerformClick()
            End Using
            ' Messages.Last is the newest message box text the fixture's timer collected.
            Assert.Equal("データベースの作成に失敗したため" & vbCrLf & "保存できません。", ProgramFixture.Messages.Last)
        Finally
            mdlUmaCmn.JRAVANDBFolder = strFolder
            mdlMain.GblnDBConverFlg = blnConverted
        End Try
        Assert.True(mdlUmaCmn.GfnGetConfigData())
        ' Reloading after the restore shows the stored folder setting was not replaced by the
        ' refused one.
        Assert.Equal(strFolder, mdlUmaCmn.JRAVANDBFolder)
    End Sub

    <Fact>
    Public Sub Download_menu_stores_the_newer_files_of_JV_Link()
        Dim strData As String = Path.Combine(P.Folder, "newdata")
        Directory.CreateDirectory(strData)
        ' The name carries a late timestamp so the download takes this file as new; its one record
        ' holds race 2026121906010111 after the kind and date.
        File.WriteAllText(Path.Combine(strData, "RACE_20991231000000.txt"), Rec(1272, 1, "RA7" & "20261219" & "2026121906010111") & vbCrLf, New UTF8Encoding(False))
        Environment.SetEnvironmentVariable("JVLINK_DATA_DIR", strData)
        Try
            P.Main.TlStrpLblDownload.PerformClick()
        Finally
            ' Set back to the sample data, as the fixture set it, rather than cleared.
            Environment.SetEnvironmentVariable("JVLINK_DATA_DIR", ProgramFixture.SampleData())
        End Try
        Dim stcRace As New UmaJVData.JVLink_Stluct.JV_RA_RACE
        ' 2026121906010111 split into its parts: 2026, 1219, 06, 01, 01, 11.
        Dim stcId As New UmaJVData.JVLink_Stluct.RACE_ID With {.Year = "2026", .MonthDay = "1219", .JyoCD = "06", .Kaiji = "01", .Nichiji = "01", .RaceNum = "11"}
        Assert.True(clsMasterCom.GfnSelectJV_RA_RACE(stcId, stcRace, New frmUmaBase))
    End Sub

    <Fact>
    Public Sub Version_dialog_shows_the_program_and_JV_Link_versions()
        Using frmVer As New frmUmaVersion
            frmVer.Show()
            ' Only a digit is required of the JV-Link version text.
            Assert.Contains("1.5.0", frmVer.lblAppVersion.Text)
            Assert.Matches("\d", frmVer.lblJvLinkVersion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Close_menu_disposes_the_front_page_and_brings_back_the_one_before()
        ' Two pages are opened; the close menu must dispose the frmDBS0010 page on top and show
        ' the frmTTB0010 page under it again.
        P.Main.TlStrpLblTokubetuUma.PerformClick()
        P.Main.TlStrpLblDataBase.PerformClick()
        Dim frmFront As frmDBS0010 = P.Page(Of frmDBS0010)()
        Assert.NotNull(frmFront)
        P.Main.TlStrpLblExitMenu.PerformClick()
        Assert.True(frmFront.IsDisposed)
        Assert.True(P.Page(Of frmTTB0010)().Visible)
    End Sub

End Class
