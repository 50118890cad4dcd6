' Form whose koniec method plays a bundled sound, then shows a yes/no box and exits the
' application only on Yes.
Imports System.Media

Public Class Form2

    Dim odjebal As New SoundPlayer(My.Resources.res1.odjebal)

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub koniec()
        ' Play is asynchronous, so the sound keeps going while the modal box below waits.
        odjebal.Play()
        If MsgBox("co ty żeś odjebał :/", MsgBoxStyle.YesNo, "poko") = MsgBoxResult.Yes Then
            Application.Exit()
        End If

    End Sub
End Class
