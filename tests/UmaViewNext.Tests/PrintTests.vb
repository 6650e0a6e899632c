Imports UmaViewNext

' 出馬表印刷 through the race page's 印刷 button on the sample data. With a printer the
' pages go to it (three for 12/12 中山 11R: no hill training loaded, so page 4 is left out);
' without one the page says so in a message box. Either way the click comes back without errors.
<Collection("Program")>
Public Class PrintTests
    Private ReadOnly P As ProgramFixture

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
    End Sub

    <Fact>
    Public Sub Print_asks_then_prints_or_says_there_is_no_printer()
        Dim frmFront As Form = CType(P.Main.SpcMain.Panel2.Controls(0), Form)
        P.Main.GsbOpenForm("SBH0020", {"2026", "1212", "06", "05", "03", "11", ""}, frmFront)
        ProgramFixture.DoEvents()
        Dim frmRace As frmSBH0020 = Assert.IsType(Of frmSBH0020)(P.Main.SpcMain.Panel2.Controls(0))
        Try
            frmRace.btnShutsubaHyo.PerformClick()
            ProgramFixture.Answer = DialogResult.Yes
            Dim intAsked As Integer = ProgramFixture.Messages.Count
            frmRace.btnPrint.PerformClick()
            Dim lstSaid As List(Of String) = ProgramFixture.Messages.Skip(intAsked).ToList
            Assert.Equal("出馬表を印刷しますか？", lstSaid.First)
            Assert.True(lstSaid.Skip(1).All(Function(s) s = "プリンタがインストールされていません。"), String.Join(" / ", lstSaid))
            Assert.Equal(Cursors.Default, frmRace.Cursor)
        Finally
            P.Main.TlStrpLblExitMenu.PerformClick()
        End Try
    End Sub

End Class
