<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What a player does, each through the program's own Form1 and its Form2, shown as
' My.Application shows them. The handlers are reached through the events that the form raises.
Public Class GameTests
    Implements IDisposable

    ''' <summary>
    ''' Default instances live for the whole process; a fresh pair for each test comes only from
    ''' Dispose disposing both, since the My.Forms getters build a new form once the old one is
    ''' disposed.
    ''' </summary>
    ReadOnly poko As Form1 = My.MyProject.Forms.Form1
    ReadOnly punkty As Form2 = My.MyProject.Forms.Form2
    ReadOnly win As Bitmap = My.Resources.res1.win

    Sub New()
        ' Only poko is shown here, yet the first test expects punkty visible, so showing Form1
        ' brings up Form2 as well.
        poko.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        poko.Dispose()
        punkty.Dispose()
    End Sub

    Function Field(name As String) As Object
        ' GetField finds only private or protected instance fields; a misspelt name returns
        ' Nothing, and GetValue then throws.
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(poko)
    End Function

    Sub SetField(name As String, value As Object)
        GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(poko, value)
    End Sub

    Function Windows() As ObjectModel.Collection(Of Point)
        ' The form's own collection comes back, not a copy, so tests that Add to it change what
        ' the game sees.
        Return Field("windowsy")
    End Function

    Shared Sub Raise(target As Object, handler As String, e As EventArgs)
        ' Calling the protected OnXxx method raises the event itself, so every handler attached to
        ' it runs, just as with real input.
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Shared Sub Tick(timer As Timer)
        ' This runs the Tick handlers once, whether or not the timer is enabled and whatever its
        ' interval.
        Raise(timer, "OnTick", EventArgs.Empty)
    End Sub

    Sub Press(key As Keys)
        Raise(poko, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ' Enter's bar lies 27 to 42 pixels below Poko's top, and Poko starts at the top.
    Sub SmashAWindowAtTheBar()
        Windows().Add(New Point(200, 30))
        Press(Keys.Enter)
    End Sub

    <Fact>
    Sub StartShowsTheScoresAndLoadsTheSoundsAndPictures()
        Assert.True(punkty.Visible)
        Assert.Equal("1", punkty.lv.Text)
        Assert.Equal("0", punkty.pts.Text)
        Assert.Equal(6, Field("odglosy").Count)
        Assert.NotNull(My.Resources.res1.poko)
        Assert.NotNull(win)
    End Sub

    <Fact>
    Sub ArrowKeysMovePokoWhileHeld()
        Press(Keys.Down)
        Tick(poko.pokomove)
        ' One tick while Down is held moves Poko 4 pixels down from the top.
        Assert.Equal(4, Field("pokoy"))
        Raise(poko, "OnKeyUp", New KeyEventArgs(Keys.Down))
        Assert.False(poko.pokomove.Enabled)

        Press(Keys.Up)
        Assert.True(poko.pokomove.Enabled)
        Tick(poko.pokomove)
        Assert.Equal(0, Field("pokoy"))
        Raise(poko, "OnKeyUp", New KeyEventArgs(Keys.Up))
        Press(Keys.Left)
        ' Left does not start the move timer the way Up and Down do.
        Assert.False(poko.pokomove.Enabled)
    End Sub

    <Fact>
    Sub WindowsFlyInFromTheRightAndArePassedOnTheLeft()
        Tick(poko.newwin)
        Dim spawned = Assert.Single(Windows())
        Assert.Equal(poko.ClientSize.Width, spawned.X)
        Assert.InRange(spawned.Y, 0, poko.ClientSize.Height - win.Height)

        ' If X + win.Width were 350, 87 ticks leave the window's right edge 2 pixels onto the
        ' form, so it is kept; the 88th tick puts it at -2, and it is removed.
        Dim ticksOnForm = (spawned.X + win.Width) \ 4
        For i = 1 To ticksOnForm
            Tick(poko.movetm)
        Next
        Assert.Equal(New Point(spawned.X - 4 * ticksOnForm, spawned.Y), Assert.Single(Windows()))
        Tick(poko.movetm)
        Assert.Empty(Windows())

        ' With the client area shorter than the picture, no Y fits, so no window is spawned.
        poko.ClientSize = New Size(poko.ClientSize.Width, win.Height - 1)
        Tick(poko.newwin)
        Assert.Empty(Windows())
    End Sub

    <Fact>
    Sub EnterSmashesTheOneWindowAtPokosBarForAPoint()
        Windows().Add(New Point(100, 150))
        SmashAWindowAtTheBar()
        ' The window at Y 150 is away from the bar, so only the one at (200, 30) is smashed.
        Assert.Equal({New Point(100, 150)}, Windows())
        Assert.Equal("1", punkty.pts.Text)
    End Sub

    <Fact>
    Sub EnterWithNoWindowAtTheBarChangesNothing()
        Windows().Add(New Point(100, 150))
        Press(Keys.Enter)
        Assert.Single(Windows())
        Assert.Equal("0", punkty.pts.Text)
    End Sub

    <Fact>
    Sub TheTenthPointRaisesTheLevelAndShortensTheMoveInterval()
        SetField("pts", 9)
        SmashAWindowAtTheBar()
        Assert.Equal("2", punkty.lv.Text)
        Assert.Equal(70, poko.movetm.Interval)
    End Sub

    <Fact>
    Sub PastLevelNineTheTenthPointWidensTheStepInstead()
        SetField("pts", 19)
        SetField("lv", 9)
        SmashAWindowAtTheBar()
        Assert.Equal("10", punkty.lv.Text)
        Assert.Equal(80, poko.movetm.Interval)
        Windows().Add(New Point(100, 150))
        Tick(poko.movetm)
        ' From X 100, one tick reaches 95, a step of 5 pixels where level 1 moved 4.
        Assert.Equal(95, Windows()(0).X)
    End Sub

    <Fact>
    Sub AWindowOnPokoStopsTheGameAndAsksOnce()
        Press(Keys.Down)
        Dim asked As New List(Of Form)
        Using answer As New Timer With {.Interval = 50}
            ' Answers No from inside the question's modal loop.
            AddHandler answer.Tick,
                Sub()
                    ' Any open form other than the two game forms is taken for the question.
                    For Each question In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot poko AndAlso f IsNot punkty).ToList()
                        If Not asked.Contains(question) Then asked.Add(question)
                        ' Asked again: Poko steps off the window, so that the repeated questions end.
                        If asked.Count > 1 Then SetField("pokoy", 200)
                        ' The "&" is stripped so that a mnemonic in the button text still matches
                        ' "No".
                        question.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "No").PerformClick()
                    Next
                End Sub
            answer.Start()
            Windows().Add(New Point(0, 0))
            ' Refresh paints at once, so the window at (0, 0) over Poko is drawn twice while the
            ' answering timer keeps running.
            poko.Refresh()
            poko.Refresh()
        End Using
        ' Only one distinct question was ever seen, even after two paints.
        Assert.Single(asked)
        Assert.False(poko.pokomove.Enabled Or poko.newwin.Enabled Or poko.movetm.Enabled)
    End Sub
End Class
