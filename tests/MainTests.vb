''' <summary>
''' Drives the main form of VocalTimeKeeper through xUnit facts without showing it, raising button
''' clicks and timer ticks by reflection and reading the form's private sound field to learn which
''' cue was loaded. Counter makes a fresh form, fills the minute and second boxes, then clicks Reset
''' so the label takes its time from them; most facts start there. Facts then fire TimerSec ticks,
''' Go clicks or TimerVoix ticks and check the label, the button look or the cue path. One fact
''' swaps the process's current directory, and the last runs the whole application until its main
''' form closes.
''' </summary>
Public Class MainTests

    ' Raises a control's event the way Windows Forms does, so the form's Handles clauses run.
    Private Shared Sub Fire(ByVal target As Object, ByVal raiser As String)
        ' The raiser name, such as "OnClick" or "OnTick", is looked up on the runtime type; a
        ' misspelt name makes GetMethod return Nothing and Invoke then throws.
        target.GetType().GetMethod(raiser, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Played(ByVal f As VocalTimeKeeper.main) As String
        ' A Nothing field means no cue has been loaded yet, so Played returns Nothing instead of a
        ' path.
        Dim sound = CType(f.GetType().GetField("sound", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Media.SoundPlayer)
        Return If(sound Is Nothing, Nothing, sound.SoundLocation)
    End Function

    Private Shared Function Counter(ByVal min As String, ByVal sec As String) As VocalTimeKeeper.main
        Dim f As New VocalTimeKeeper.main()
        f.tbMin.Text = min
        f.tbSec.Text = sec
        ' Reset has to come after the box writes, because the label only reads the boxes when
        ' Reset is clicked.
        Fire(f.btnReset, "OnClick")
        Return f
    End Function

    <Fact>
    Public Sub MainFormOpensAt0300()
        Dim f = VocalTimeKeeper.My.MyProject.Forms.main
        Assert.Equal("Vocal Time Keeper", f.Text)
        Assert.Equal("03:00", f.lblTemps.Text)
        Assert.Equal(Drawing.Color.LimeGreen, f.btnGo.BackColor)
        Assert.Equal(Drawing.Color.Red, f.btnReset.BackColor)
        Assert.NotNull(f.Icon)
        Assert.NotNull(f.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub GoTurnsIntoPauseAndBack()
        Dim f As New VocalTimeKeeper.main()
        Fire(f.btnGo, "OnClick")
        Assert.Equal("Pause", f.btnGo.Text)
        Assert.Equal(Drawing.Color.Orange, f.btnGo.BackColor)
        Assert.True(f.TimerSec.Enabled)
        Fire(f.btnGo, "OnClick")
        Assert.Equal("Go", f.btnGo.Text)
        Assert.Equal(Drawing.Color.LimeGreen, f.btnGo.BackColor)
        Assert.False(f.TimerSec.Enabled)
    End Sub

    <Fact>
    Public Sub CountdownBorrowsAMinuteAndReloadsAfterZero()
        Dim f = Counter("1", "00")
        ' From 01:00 one tick borrows a minute to give 00:59; 59 more ticks reach 00:00, and the
        ' tick after that reloads the boxes (1 minute, now 05 seconds) to give 01:05.
        Fire(f.TimerSec, "OnTick")
        Assert.Equal("00:59", f.lblTemps.Text)
        For i = 1 To 59
            Fire(f.TimerSec, "OnTick")
        Next
        Assert.Equal("00:00", f.lblTemps.Text)
        f.tbSec.Text = "05"
        Fire(f.TimerSec, "OnTick")
        Assert.Equal("01:05", f.lblTemps.Text)
    End Sub

    <Fact>
    Public Sub ResetReadsTheBoxesAndFallsBackTo0300()
        Dim f = Counter("2", "30")
        Assert.Equal("02:30", f.lblTemps.Text)
        ' With the seconds box empty, Reset falls back to 03:00 for the whole time.
        f.tbSec.Text = ""
        Fire(f.btnReset, "OnClick")
        Assert.Equal("03:00", f.lblTemps.Text)
    End Sub

    <Fact>
    Public Sub PlaysTheCuesOnlyWhileRunning()
        Dim f = Counter("1", "01")
        ' Before Go is clicked, a voice tick loads no cue.
        Fire(f.TimerVoix, "OnTick")
        Assert.Null(Played(f))
        Fire(f.btnGo, "OnClick")
        Fire(f.TimerVoix, "OnTick")
        Assert.EndsWith("voix/prochain pilote dans 1 minute.wav", Played(f))
        Assert.True(IO.File.Exists(Played(f)))
        f.tbSec.Text = "22"
        f.tbMin.Text = "0"
        Fire(f.btnReset, "OnClick")
        Fire(f.TimerVoix, "OnTick")
        Assert.EndsWith("voix/prochain pilote dans 20 secondes.wav", Played(f))
        f.tbSec.Text = "03"
        Fire(f.btnReset, "OnClick")
        Fire(f.TimerVoix, "OnTick")
        ' At 00:03 the cue is one of the files in the wav folder under the current directory.
        Assert.Contains(Played(f), IO.Directory.GetFiles(IO.Path.GetFullPath("wav")))
    End Sub

    <Fact>
    Public Sub AbsentOrEmptyWavFolderLeavesTheLastCueSilent()
        Dim here = Environment.CurrentDirectory
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Try
            For Each folder In {"absent", "empty"}
                Dim f = Counter("0", "03")
                Fire(f.btnGo, "OnClick")
                Fire(f.TimerVoix, "OnTick")
                Assert.Null(Played(f))
                IO.Directory.CreateDirectory("wav")
            Next
        Finally
            ' The directory is restored even when an assert fails, because the other facts resolve
            ' the voix and wav paths relative to it.
            Environment.CurrentDirectory = here
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheMainFormEndsTheProgram()
        Dim app = VocalTimeKeeper.My.MyProject.Application
        Dim shutDown As Boolean = False
        AddHandler app.Shutdown, Sub(s, e) shutDown = True
        ' app.Run blocks until shutdown, so this timer's tick, raised 200 ms into the run, closes
        ' the main form and lets Run return.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub(s, e)
                                    closer.Stop()
                                    VocalTimeKeeper.My.MyProject.Forms.main.Close()
                                End Sub
        closer.Start()
        app.Run(New String() {})
        Assert.True(shutDown)
    End Sub
End Class
