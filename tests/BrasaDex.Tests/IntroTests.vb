''' <summary>
''' Tests for the Intro menu. The first test runs the real application entry point with a timer that
''' inspects the visible menu, answers Exit with Yes, and closes every open form if anything fails,
''' so Main returns instead of hanging. The other tests check that No keeps the menu open, and that
''' each menu button opens its form and hides the menu.
''' </summary>
Public Class IntroTests

    ' The program starts at the menu (Team Select, Team Creator, Exit); Exit asks, and Yes ends the program.
    <Fact>
    Public Sub StartsAtMenuAndExitEndsProgram()
        Dim buttons As String() = Nothing, asked As List(Of String) = Nothing, failure As Exception = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                ' The timer is stopped first, so its work runs only once, on the first tick after
                ' Main's message loop starts.
                t.Stop()
                Try
                    Dim menu = Application.OpenForms.OfType(Of BrasaDex.Intro)().Single(Function(f) f.Visible)
                    buttons = menu.Controls.OfType(Of Button)().Where(Function(b) b.Visible).Select(Function(b) b.Text).ToArray()
                    asked = Dialogs.Answer(Sub() menu.ExitButton.PerformClick(), "Yes")
                    Assert.True(menu.IsDisposed, "Exit did not close the menu")
                Catch ex As Exception
                    failure = ex
                    ' On failure every form is closed, so the message loop ends and Main returns.
                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Close()
                    Next
                End Try
            End Sub
        t.Start()
        ' Main runs the message loop and blocks until the main form closes.
        BrasaDex.My.MyApplication.Main(New String() {})
        t.Dispose()
        ' The failure caught inside the tick is thrown again here with its original stack trace.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Equal({"Team Select", "Team Creator", "Exit"}, buttons)
        Assert.Equal({"Are you sure you want to exit?"}, asked)
    End Sub

    <Fact>
    Public Sub ExitAnsweredNoKeepsMenu()
        Dim menu As New BrasaDex.Intro
        menu.Show()
        Dialogs.Answer(Sub() menu.ExitButton.PerformClick(), "No")
        Assert.True(menu.Visible)
        menu.Dispose()
    End Sub

    <Theory>
    <InlineData("TeamSelectButton", "TeamSelect")>
    <InlineData("CreatorButton", "Creator")>
    Public Sub ButtonOpensItsFormAndHidesMenu(button As String, form As String)
        ' The default instance is used, because that is the instance the menu's own code shows and
        ' hides.
        BrasaDex.My.MyProject.Forms.Intro.Show()
        CType(BrasaDex.My.MyProject.Forms.Intro.Controls(button), Button).PerformClick()
        Dim opened = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = form)
        Assert.True(opened.Visible)
        Assert.False(BrasaDex.My.MyProject.Forms.Intro.Visible)
        opened.Close()
        BrasaDex.My.MyProject.Forms.Intro.Close()
    End Sub

End Class
