Imports System.IO
Imports System.Reflection
Imports Xunit

' Drives frmEQF under Mono's Windows Forms (Xvfb where there is no screen). Each dialog that the
' form opens is answered from a queue by a timer that runs inside the dialog's modal loop.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' outDir lies inside dir, so the recursive delete in Dispose removes both folders.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly outDir As String = Path.Combine(dir, "out")
    ''' <summary>
    ''' Replies are handed to the dialogs in the order the dialogs open.
    ''' </summary>
    Private ReadOnly answers As New Queue(Of String)
    ''' <summary>
    ''' Keeps the texts of message boxes and overwrite prompts so the tests can assert on them.
    ''' </summary>
    Private ReadOnly said As New List(Of String)
    ''' <summary>
    ''' Stops a dialog that is still closing on the next tick from being answered twice and
    ''' consuming a second reply.
    ''' </summary>
    Private ReadOnly answered As New HashSet(Of Form)
    ''' <summary>
    ''' A 50 ms timer keeps ticking inside ShowDialog's nested message loop, and that is what lets
    ''' the test answer a modal dialog.
    ''' </summary>
    Private WithEvents answerer As New Timer With {.Interval = 50, .Enabled = True}
    Private ReadOnly form As frmEQF
    ''' <summary>
    ''' This is the shared default settings instance that the form reads and writes.
    ''' </summary>
    Private ReadOnly settings As Global.EQfiltering.My.MySettings = Global.EQfiltering.My.MySettings.Default

    Public Sub New()
        Directory.CreateDirectory(outDir)
        ' The filter and output entries are cleared before the form is built, so values remembered
        ' from earlier runs do not leak into a test.
        settings.LeftFilter = ""
        settings.RightFilt = ""
        settings.OutputFolder = ""
        form = New frmEQF()
        ' Show raises Load, which sets both combo boxes to index 0. This means mono to left and no
        ' filename modifier.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is disposed first, so it cannot tick into a form that is already disposed.
        answerer.Dispose()
        form.Dispose()
        Directory.Delete(dir, True)
    End Sub

    ' Fills a file dialog's name box, keeps what a message box or the overwrite dialog says, and
    ' clicks the button that the next answer names.
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        ' ToList takes a snapshot of the modal forms before any click, because closing a dialog
        ' changes OpenForms.
        For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not answered.Contains(f)).ToList()
            answered.Add(dialog)
            ' Dequeue throws on an empty queue, so each dialog a test expects needs a reply queued
            ' for it.
            Dim reply = answers.Dequeue()
            ' Mono's message box keeps its text in the private field msgbox_text. Other dialogs
            ' have no such field, so GetField returns Nothing and nothing is recorded.
            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then said.Add(text.GetValue(dialog))
            If TypeOf dialog Is OverwriteDialog Then said.Add(DirectCast(dialog, OverwriteDialog).lblOverwriteText.Text)
            ' The first drop-down-style combo is taken as a file dialog's name box. The reply
            ' becomes the file name, and Open is the button pressed.
            Dim nameBox = dialog.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If nameBox IsNot Nothing Then
                nameBox.Text = reply
                reply = "Open"
            End If
            ' First throws if no button has the reply as its caption, so replies must match
            ' captions exactly, such as "Overwrite All" or "Cancel Batch".
            dialog.Controls.OfType(Of Button).First(Function(b) b.Text = reply).PerformClick()
        Next
    End Sub

    ''' <summary>
    ''' Replies are queued before the click, because PerformClick does not return until the modal
    ''' dialogs it opens have been answered.
    ''' </summary>
    Private Sub Click(button As Button, ParamArray replies As String())
        For Each reply In replies
            answers.Enqueue(reply)
        Next
        button.PerformClick()
    End Sub

    Private Sub ListFiles(ParamArray names As String())
        For Each name In names
            ' The entries go straight into the list box and skip btnAdd's file dialog. The files
            ' need to exist only when filtering starts.
            form.lbxFiles.Items.Add(Path.Combine(dir, name))
        Next
    End Sub

    ' Two filters, a stereo file at 44100 Hz and a mono one at 22050 Hz, a suffix or a prefix.
    Private Sub Prepare(Optional modifier As Integer = 2, Optional leftTaps As Integer = 513)
        ' The paths are put into the labels directly, as if they had been chosen. A leftTaps of
        ' 512 makes the left kernel the wrong size.
        form.lblLeftEQF.Text = EQFTests.WriteFilter(Path.Combine(dir, "l.bin"), 1.0, leftTaps)
        form.lblRightEQF.Text = EQFTests.WriteFilter(Path.Combine(dir, "r.bin"), 1.0)
        EQFTests.WriteWav(Path.Combine(dir, "take1.wav"), 44100, 2)
        ' take2 is mono at 22050 Hz, so it is also routed by the mode and needs a resampled
        ' kernel.
        EQFTests.WriteWav(Path.Combine(dir, "take2.wav"), 22050, 1)
        ListFiles("take1.wav", "take2.wav")
        form.cbxFilenameModfr.SelectedIndex = modifier
        form.tbxFilenameModfr.Text = "EQ"
        form.lblOutputFolder.Text = outDir
    End Sub

    Private Function Output(name As String) As String
        Return Path.Combine(outDir, name)
    End Function

    <Fact>
    Public Sub StartShowsRememberedChoicesAndClearsAMissingFilter()
        ' The left entry points at a real file and the right one at a file never written, so only
        ' the right label should be blank.
        settings.LeftFilter = EQFTests.WriteFilter(Path.Combine(dir, "l.bin"), 1.0)
        settings.RightFilt = Path.Combine(dir, "gone.bin")
        settings.OutputFolder = outDir

        ' A new form is needed because the one made in the constructor loaded before these
        ' settings were set.
        Using started As New frmEQF()
            started.Show()
            Assert.Equal(settings.LeftFilter, started.lblLeftEQF.Text)
            Assert.Equal("", started.lblRightEQF.Text)
            Assert.Equal(outDir, started.lblOutputFolder.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub SelectEQFilterShowsAndRemembersIt(left As Boolean)
        Dim filter = EQFTests.WriteFilter(Path.Combine(dir, "f.bin"), 1.0)

        ' The file dialog's name box gets the filter path, and Open is pressed.
        Click(If(left, form.btnLeftEQF, form.btnRightEQF), filter)

        Assert.Equal(filter, If(left, form.lblLeftEQF, form.lblRightEQF).Text)
        Assert.Equal(filter, If(left, settings.LeftFilter, settings.RightFilt))
        ' The expected separator follows Path.DirectorySeparatorChar on the platform running the
        ' tests, and the stored folder keeps its trailing separator.
        Assert.Equal(dir + "/", If(left, settings.LeftFiltDirectory, settings.RightFiltDirectory))
    End Sub

    <Fact>
    Public Sub AddListsEachNewFileOnce()
        EQFTests.WriteWav(Path.Combine(dir, "a.wav"), 44100, 1)
        EQFTests.WriteWav(Path.Combine(dir, "b.wav"), 44100, 1)
        ListFiles("a.wav")

        ' The name box takes several files as quoted, space-separated names. a.wav is already
        ' listed, so only b.wav is added.
        Click(form.btnAdd, """" + Path.Combine(dir, "a.wav") + """ """ + Path.Combine(dir, "b.wav") + """")

        Assert.Equal({Path.Combine(dir, "a.wav"), Path.Combine(dir, "b.wav")}, form.lbxFiles.Items.Cast(Of String))
        Assert.Equal("2", form.lblCounter.Text)
        Assert.Equal(dir + "/", settings.AddFilesDirectory)
    End Sub

    <Fact>
    Public Sub RemoveTakesTheSelectedFiles()
        ListFiles("a.wav", "b.wav", "c.wav")
        ' Selecting indices 0 and 2 checks that removing from the end still finds c.wav at index
        ' 2.
        form.lbxFiles.SetSelected(0, True)
        form.lbxFiles.SetSelected(2, True)

        form.btnRemove.PerformClick()

        Assert.Equal({Path.Combine(dir, "b.wav")}, form.lbxFiles.Items.Cast(Of String))
        Assert.Equal("1", form.lblCounter.Text)
    End Sub

    <Fact>
    Public Sub RemoveAllEmptiesTheList()
        ListFiles("a.wav", "b.wav")

        form.btnClear.PerformClick()

        Assert.Equal(0, form.lbxFiles.Items.Count)
        Assert.Equal("0", form.lblCounter.Text)
    End Sub

    <Fact>
    Public Sub SelectOutputFolderShowsAndRemembersIt()
        settings.OutputFolder = outDir

        ' The folder exists, so the handler shows it and starts the dialog there, and OK accepts
        ' it unchanged.
        Click(form.btnBrowseOutputFolder, "OK")

        Assert.Equal(outDir, form.lblOutputFolder.Text)
        Assert.Equal(outDir, settings.OutputFolder)
    End Sub

    ' Prefix gives EQ_take1, suffix take1_EQ; every file comes out stereo.
    <Theory>
    <InlineData(1, "EQ_take1.wav", "EQ_take2.wav")>
    <InlineData(2, "take1_EQ.wav", "take2_EQ.wav")>
    Public Sub StartFiltersEachFileIntoTheOutputFolder(modifier As Integer, first As String, second As String)
        Prepare(modifier)

        ' The only dialog is the completion question. Answering Yes keeps the form open, which
        ' Visible confirms below.
        Click(form.btnStart, "Yes")

        Assert.StartsWith("Filtering is complete", said.Single())
        Assert.Equal(2, EQFTests.ReadWav(Output(first)).WaveFmt.ChannelCount)
        Assert.Equal(22050, EQFTests.ReadWav(Output(second)).WaveFmt.SamplingRate)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub LeftOnlyGivesTheRightSideTheZeroFilter()
        ' The form takes ZeroFilt.bin from Application.StartupPath, which is the test host's folder.
        Dim zeroFilt = Path.Combine(Application.StartupPath, "ZeroFilt.bin")
        ' ZeroFilt.bin lies beside the application assembly. The copy overwrites any earlier one
        ' and is deleted at the end.
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(frmEQF).Assembly.Location), "ZeroFilt.bin"), zeroFilt, True)
        form.lblLeftEQF.Text = EQFTests.WriteFilter(Path.Combine(dir, "l.bin"), 1.0)
        EQFTests.WriteWav(Path.Combine(dir, "take1.wav"), 44100, 1)
        ListFiles("take1.wav")
        form.lblOutputFolder.Text = outDir

        ' The mode stays 0 and the right label is empty, so the right side gets ZeroFilt.bin and
        ' its channel is expected to be all zeros.
        Click(form.btnStart, "Yes")

        Dim filtered = EQFTests.ReadWav(Output("take1.wav"))
        Assert.True(filtered.Signals(0).Samples.Max() > 0.1)
        Assert.True(filtered.Signals(1).Samples.All(Function(x) x = 0))
        File.Delete(zeroFilt)
    End Sub

    ' Each answer to an existing output: the file is replaced or left, and the batch goes on or stops.
    <Theory>
    <InlineData("Overwrite,Overwrite,Yes", 2, True)>
    <InlineData("Skip,Skip,Yes", 2, False)>
    <InlineData("Overwrite All,Yes", 1, True)>
    <InlineData("Cancel Batch", 1, False)>
    Public Sub OverwriteDoesAsAnswered(replies As String, asked As Integer, replaced As Boolean)
        Prepare()
        File.WriteAllText(Output("take1_EQ.wav"), "old")
        File.WriteAllText(Output("take2_EQ.wav"), "old")

        ' The replies go to the dialogs in order. There is one per existing output unless
        ' Overwrite All ends the asking, then Yes answers the completion question. Cancel Batch
        ' stops before that question.
        Click(form.btnStart, replies.Split(","c))

        ' Overwrite prompts are counted by their opening words.
        Assert.Equal(asked, said.Where(Function(s) s.StartsWith("This file")).Count())
        Assert.Equal(replaced, File.ReadAllText(Output("take1_EQ.wav")) <> "old")
        Assert.Equal(replaced, File.ReadAllText(Output("take2_EQ.wav")) <> "old")
    End Sub

    <Theory>
    <InlineData("no left", "Left EQ Filter must be selected")>
    <InlineData("no right", "Right EQ Filter must be selected")>
    <InlineData("no filters", "Left and Right EQ Filters must be selected")>
    <InlineData("no files", "Select files to filter")>
    <InlineData("no modifier", "Enter Filename Modifier")>
    <InlineData("no output folder", "Select Output Folder")>
    <InlineData("short left", "ERROR: Left filter file not in proper format")>
    Public Sub StartSaysWhatIsWrong(fault As String, message As String)
        ' Each case starts from a valid setup and breaks one thing, so a single message box
        ' appears. That is why said.Single is enough.
        Prepare(leftTaps:=If(fault = "short left", 512, 513))
        If fault = "no left" Then form.lblLeftEQF.Text = ""
        If fault = "no right" Then
            ' Mode 1 needs only the right filter, so the left-filter check passes and the
            ' right-filter check is the one that fails.
            form.cbxMonoInputTo.SelectedIndex = 1
            form.lblRightEQF.Text = ""
        End If
        If fault = "no filters" Then
            ' With mode 2 and both labels empty, the combined check fires before the single-side
            ' ones.
            form.cbxMonoInputTo.SelectedIndex = 2
            form.lblLeftEQF.Text = ""
            form.lblRightEQF.Text = ""
        End If
        If fault = "no files" Then form.lbxFiles.Items.Clear()
        ' Prepare chooses the suffix, so empty modifier text is rejected.
        If fault = "no modifier" Then form.tbxFilenameModfr.Text = ""
        If fault = "no output folder" Then form.lblOutputFolder.Text = ""

        Click(form.btnStart, "OK")

        Assert.StartsWith(message, said.Single())
    End Sub

    <Fact>
    Public Sub MenusOpenInstructionsAndAbout()
        ' Both menu items open their forms with Show, so PerformClick returns at once and the
        ' forms stay in OpenForms until they are closed.
        form.HelpToolStripMenuItem.PerformClick()
        form.AboutToolStripMenuItem1.PerformClick()

        Dim windows = Application.OpenForms.Cast(Of Form)
        Assert.Contains("Start", windows.OfType(Of Instructions).Single().lblInstructions.Text)
        Dim about = windows.OfType(Of About).Single()
        ' The version string must start with at least a major and a minor number.
        Assert.Matches("^Version \d+\.\d+", about.lblVersion.Text)
        about.Close()
        windows.OfType(Of Instructions).Single().Close()
    End Sub

    <Fact>
    Public Sub ClosingSavesTheSettings()
        form.lblOutputFolder.Text = outDir

        form.Close()
        ' Reload throws away the values in memory and rereads the stored ones, so the assertion
        ' holds only if closing saved them.
        settings.Reload()

        Assert.Equal(outDir, settings.OutputFolder)
    End Sub

End Class
