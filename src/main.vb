Public Class main

    Dim min As Integer
    Dim sec As Integer
    Dim blLangFr As Boolean = False
    Dim colWav As New Collection
    Dim sound As System.Media.SoundPlayer

    Public Sub reset()
        Try
            min = CInt(tbMin.Text)
            sec = CInt(tbSec.Text)
        Catch
            min = 3
            sec = 0
        End Try

        afficheTemps()
    End Sub


    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        reset()

        ' This path is relative to the working directory, and every file found in it becomes a
        ' candidate for the three-second sound. An absent folder gives none.
        Dim dir As New System.IO.DirectoryInfo(".\wav\")
        'on récupère la liste de tous les fichiers 
        Dim files() As System.IO.FileInfo = If(dir.Exists, dir.GetFiles(), New System.IO.FileInfo() {})
        Randomize()

        Dim mafile As IO.FileInfo

        For Each mafile In files
            colWav.Add(mafile.FullName)
        Next
    End Sub


    Public Sub go()
        btnGo.Text = "Pause"
        btnGo.BackColor = Color.Orange
        TimerSec.Enabled = True
    End Sub

    Public Sub pause()
        btnGo.Text = "Go"
        btnGo.BackColor = Color.LimeGreen
        TimerSec.Enabled = False
    End Sub

    Public Sub afficheTemps()
        lblTemps.Text = Format(min, "00") & ":" & Format(sec, "00")
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' The running state is read from the button caption, so go and pause must keep setting
        ' exactly "Go".
        If btnGo.Text = "Go" Then
            go()
        Else
            pause()
        End If
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        reset()
    End Sub

    Private Sub TimerSec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSec.Tick

        ' The countdown stops at "00:00" and shows it for one tick. The next tick reloads the
        ' duration from the text boxes, so edits made while it runs take effect on the next round.
        If Not (lblTemps.Text = "00:00") Then
            sec = sec - 1
            ' Borrow a minute, so 02:00 becomes 01:59.
            If sec = -1 Then
                min = min - 1
                sec = 59
            End If
            afficheTemps()
        Else
            reset()
        End If
    End Sub

    Private Sub TimerVoix_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerVoix.Tick

        ' TimerVoix is enabled from startup and ticks even while paused. This exit keeps a paused
        ' display from replaying its cue every second.
        If TimerSec.Enabled = False Then
            Exit Sub
        End If


        Try


            ' appel des différents messages
            If lblTemps.Text = "01:01" Then

                Dim SoundPath As String = "./voix/prochain pilote dans 1 minute.wav" 'en supposant que l'exécutable soit dans le même dossier que le fichier
                'chemin du fichier son
                Try
                    sound = New System.Media.SoundPlayer(SoundPath)
                    sound.Play()
                Catch ex As Exception

                End Try

                If blLangFr Then

                End If

                blLangFr = Not (blLangFr)
            End If

            If lblTemps.Text = "00:22" Then

                Dim SoundPath As String = "./voix/prochain pilote dans 20 secondes.wav" 'en supposant que l'exécutable soit dans le même dossier que le fichier
                'chemin du fichier son
                Try
                    sound = New System.Media.SoundPlayer(SoundPath)
                    sound.Play()
                Catch ex As Exception

                End Try

                If blLangFr Then

                End If

                blLangFr = Not (blLangFr)
            End If

            If lblTemps.Text = "00:10" Then
                If blLangFr Then

                End If
                blLangFr = Not (blLangFr)
            End If

            If lblTemps.Text = "00:06" Then
                If blLangFr Then

                End If

                blLangFr = Not (blLangFr)
            End If

            ' à chaque fois random from colWav
            If lblTemps.Text = "00:03" Then
                'chemin du fichier son
                Try
                    ' A Collection is 1-based, hence the +1. For example, with 4 files and Rnd() =
                    ' 0.9, Int(3.6) = 3 gives item 4. If the folder is empty, Item throws, and the
                    ' catch leaves that round silent.
                    Dim SoundFR As String = CStr(colWav.Item(CInt(Int(Rnd() * colWav.Count)) + 1))

                    sound = New System.Media.SoundPlayer(SoundFR)
                    sound.Play()
                Catch ex As Exception

                End Try

                If blLangFr Then

                End If

                blLangFr = Not (blLangFr)
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
