''' <summary>
''' A side-scrolling dodge game: one timer spawns window images at the right edge, another slides
''' them left, and a third moves the player's sprite while an arrow key is held. Enter removes the
''' first window touching a horizontal bar at the sprite, adds a point, plays a random sound and may
''' raise the level, which speeds the scroll. OnPaint both draws and detects collisions, and the
''' first overlap stops all three timers and ends the game through Form2. Points and level are shown
''' on Form2, so it must be open before play begins.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Fills the pool that Enter picks a random hit sound from, so it must run before the first
    ''' Enter press.
    ''' </summary>
    Sub LadujOdglosy()
        odglosy.Add(New Media.SoundPlayer(My.Resources.res1.bum))
        odglosy.Add(New Media.SoundPlayer(My.Resources.res1.ciam))
        odglosy.Add(New Media.SoundPlayer(My.Resources.res1.jeb))
        odglosy.Add(New Media.SoundPlayer(My.Resources.res1.pizd))
        odglosy.Add(New Media.SoundPlayer(My.Resources.res1.plask))
        odglosy.Add(New Media.SoundPlayer(My.Resources.res1.splat))
    End Sub

    Dim koniec As Boolean
    ''' <summary>
    ''' Starts at 1 and rises every 10 points.
    ''' </summary>
    Dim lv As Integer = 1
    Dim pts As Integer = 0

    Dim odglosy As New ObjectModel.Collection(Of Media.SoundPlayer)
    Dim rozjebie As New Media.SoundPlayer(My.Resources.res1.rozjebie)

    Dim windowsy As New ObjectModel.Collection(Of Point)
    Dim pokox As Integer
    Dim pokoy As Integer
    Const skala = 4
    Public Bonusy As New ObjectModel.Collection(Of Bonus)

    Dim r As New Random()

    ''' <summary>
    ''' Pixels each window and bonus moves left per movetm tick, and it only grows once lv reaches
    ''' 10.
    ''' </summary>
    Dim skalawin As Integer = 4

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        ' Once the game has ended, nothing is drawn again.
        If koniec Then Exit Sub

        Dim pokoimg As Bitmap = My.Resources.res1.poko
        Dim winimg As Bitmap = My.Resources.res1.win
        Dim g As Drawing.Graphics = e.Graphics

        g.DrawImage(pokoimg, pokox, pokoy)

        For Each win In windowsy
            g.DrawImage(winimg, win)
            Dim pokorect As New Rectangle(pokox, pokoy, pokoimg.Width, pokoimg.Height)
            Dim winrect As New Rectangle(win, New Size(winimg.Width, winimg.Height))
            ' Touching any window is fatal: the three timers stop, and koniec blocks further
            ' drawing.
            If pokorect.IntersectsWith(winrect) Then
                pokomove.Enabled = False
                newwin.Enabled = False
                movetm.Enabled = False
                koniec = True
                Form2.koniec()
                Exit For
            End If
        Next

        For Each bonus As Bonus In Bonusy

        Next

    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown


        If e.KeyCode = Keys.Down Then
            pokomove.Enabled = True
            movetype = True
        ElseIf e.KeyCode = Keys.Up Then
            pokomove.Enabled = True
            movetype = False
        End If

        If e.KeyCode = Keys.Enter Then

            ' Full-width strip 15 pixels high that starts 27 pixels below the sprite's top, so a
            ' window anywhere along that row can be hit.
            Dim pokorect As New Rectangle(0, pokoy + 27, ClientSize.Width, 15)
            'the window (win) colided with the bar of poko

            For i = 0 To windowsy.Count - 1
                Dim win As New Rectangle(windowsy(i).X, windowsy(i).Y, My.Resources.res1.win.Width, My.Resources.res1.win.Height)
                If pokorect.IntersectsWith(win) Then
                    ' Only the first hit in list order is removed per press, and Exit Sub leaves
                    ' before the shifted indices are read again.
                    windowsy.RemoveAt(i)
                    pts += 1
                    odglosy(r.Next(odglosy.Count)).Play()
                    CheckPts()
                    Invalidate()
                    Exit Sub
                End If
            Next

        End If
    End Sub

    Sub CheckPts()
        Form2.pts.Text = pts.ToString

        ' Every tenth point raises the level. For example, pts 10 gives lv 2 and cuts the interval
        ' by 10 ms, and lv 9 cuts it by 3. From lv 10 on, the interval stays fixed and skalawin
        ' grows by 1 instead.
        If pts Mod 10 = 0 Then
            lv += 1
            Form2.lv.Text = lv.ToString
            If lv < 10 Then
                movetm.Interval -= (12 - lv)
            Else
                skalawin += 1
            End If
        End If
    End Sub

    Private Sub newwin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newwin.Tick
        ' No window fits while the form is lower than one, as when it is minimized.
        If ClientSize.Height < My.Resources.res1.win.Height Then Exit Sub
        ' New windows start just past the right edge at a random Y, so they stay fully inside the
        ' client height.
        windowsy.Add(New Point(ClientSize.Width, r.Next(ClientSize.Height - My.Resources.res1.win.Height)))
        Invalidate()
        ' About 1 tick in 20 also adds a freeze bonus on the same right-edge, random-Y rule.
        If r.Next(20) = 1 Then
            Bonusy.Add(New Bonus("freeze", ClientSize.Width, r.Next(ClientSize.Height - My.Resources.res1.win.Height)))
        End If
    End Sub
    ''' <summary>
    ''' Value type, so changing a bonus means writing a new one back into Bonusy, as movetm_Tick
    ''' does.
    ''' </summary>
    Structure Bonus
        Sub New(ByVal t As Object, ByVal xx As Object, ByVal yy As Object)
            Type = CStr(t)
            X = CInt(xx)
            Y = CInt(yy)
        End Sub

        Dim Type As String
        Dim X As Integer
        Dim Y As Integer
    End Structure

    Private Sub movetm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles movetm.Tick
redo:
        ' The loop bound is fixed on entry, so after a removal the loop restarts rather than
        ' indexing past the shortened list; windows already moved this tick are not shifted again.
        For i = 0 To windowsy.Count - 1

            windowsy(i) = New Point(windowsy(i).X - skalawin, windowsy(i).Y)
            ' A window is dropped once its right edge is fully off-screen.
            If windowsy(i).X < -My.Resources.res1.win.Width Then
                windowsy.RemoveAt(i)
                GoTo redo
            End If
        Next

redobonus:
        For i = 0 To Bonusy.Count - 1

            Bonusy(i) = New Bonus(Bonusy(i).Type, Bonusy(i).X - skalawin, Bonusy(i).Y)
            If Bonusy(i).X < -My.Resources.res1.win.Width Then
                Bonusy.RemoveAt(i)
                GoTo redobonus
            End If
        Next

        Invalidate()
    End Sub

    Dim movetype As Boolean 'True=down , False = up

    ''' <summary>
    ''' Moves the sprite 4 pixels (skala) per tick in the direction last set by an arrow key.
    ''' </summary>
    Private Sub pokomove_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pokomove.Tick
        If movetype Then
            pokoy += skala
            Invalidate()
        Else
            pokoy -= skala
            Invalidate()
        End If
    End Sub
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Releasing either arrow key stops movement.
        If e.KeyCode = Keys.Down Then
            pokomove.Enabled = False
            movetype = True
        ElseIf e.KeyCode = Keys.Up Then
            pokomove.Enabled = False
            movetype = False
        End If

    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LadujOdglosy()

        ' Form2 is shown here because CheckPts and the game-over path write to it.
        Form2.Show()
        rozjebie.Play()
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp

    End Sub
End Class
