Imports System
Imports System.Runtime.Serialization.Formatters.Binary
''' <summary>
''' Uses the same fade-in, hold and fade-out sequence as the other welcome form, and differs only in
''' the label text.
''' </summary>
Public Class FrmWelcomeV7

    ''' <summary>
    ''' Counts Timer1 ticks, and only the value 7 matters.
    ''' </summary>
    Dim Ticks As Integer = 0
    Dim Ticks_Opacity As Integer = 0

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Ticks += 1
        If Ticks = 7 Then
            Timer1.Enabled = False
            Timer3.Enabled = True
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Stops at 100 because Opacity cannot go above 1.0.
        If Ticks_Opacity >= 100 Then
            Timer2.Enabled = False
            Exit Sub
        End If

        Ticks_Opacity += 5
        Me.Opacity = Ticks_Opacity / 100
    End Sub

    Private Sub FrmWelcomeEx_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Opacity = 0.1
        ' Joins the version strings from ModGlobal for display.
        lblVersion.Text = "Obbligato v" + _MajorVersion + "." + _MinorVersion
    End Sub


    Private Sub FrmWelcomeEx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' This is reached after as many 5-point steps as the fade-in made, for example 20 steps
        ' down from 100, and the form then closes on the following tick.
        If Ticks_Opacity = 0 Then
            Timer3.Enabled = False
            Me.Close()
            Exit Sub
        End If

        Ticks_Opacity -= 5
        Me.Opacity = Ticks_Opacity / 100
    End Sub
End Class
