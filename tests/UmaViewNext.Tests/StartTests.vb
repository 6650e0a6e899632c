Imports UmaViewNext

''' <summary>
''' Being in the Program collection makes xUnit hand this class the same ProgramFixture instance as
''' every other class of that collection.
''' </summary>
<Collection("Program")>
Public Class StartTests

    Private ReadOnly P As ProgramFixture

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
    End Sub

    <Fact>
    Public Sub Main_window_opens_the_start_screen_of_the_settings()
        ' InitDispForm 1 (the default): the schedule.
        Assert.True(ProgramFixture.WaitFor(Function() P.Page(Of frmSDL0010)() IsNot Nothing))
    End Sub

End Class
