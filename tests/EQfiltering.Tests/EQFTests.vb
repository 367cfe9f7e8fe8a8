Imports System.IO
Imports EQF_DLL
Imports NWaves.Audio
Imports NWaves.Signals
Imports Xunit

''' <summary>
''' Calls EQ_Filter.EQF directly on WAV files and raw kernel files written to a temporary folder.
''' xUnit creates a new instance for each test, so the constructor and Dispose bracket every single
''' test.
''' </summary>
Public Class EQFTests
    Implements IDisposable

    ''' <summary>
    ''' The random name keeps runs from sharing files, and Dispose deletes the folder recursively
    ''' with everything in it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    ' A kernel that scales by gain: gain at tap 0, zero elsewhere.
    Friend Shared Function WriteFilter(path As String, gain As Double, Optional taps As Integer = 513) As String
        ' The kernel has taps doubles, so the default 513 taps give a file of 4104 bytes.
        Dim h(taps - 1) As Double
        h(0) = gain
        Dim bytes(taps * 8 - 1) As Byte
        ' BlockCopy copies the doubles' raw bytes, 8 per tap, in machine byte order, so the file
        ' is just the array image with no header.
        Buffer.BlockCopy(h, 0, bytes, 0, bytes.Length)
        File.WriteAllBytes(path, bytes)
        Return path
    End Function

    ''' <summary>
    ''' Each channel c gets a 10000-sample sine of amplitude 0.3 * c, which is 0.3 on the left and
    ''' 0.6 on the right. An argument step of 1/20 radian per sample gives about 126 samples per
    ''' cycle. The sines are saved as 16-bit PCM.
    ''' </summary>
    Friend Shared Function WriteWav(path As String, rate As Integer, channels As Integer) As String
        Dim signals As New List(Of DiscreteSignal)
        For c As Integer = 1 To channels
            Dim s(9999) As Single
            For i As Integer = 0 To s.Length - 1
                s(i) = CSng(0.3 * c * Math.Sin(i / 20.0))
            Next
            signals.Add(New DiscreteSignal(rate, s))
        Next
        Using stream As New FileStream(path, FileMode.Create)
            Call New WaveFile(signals, 16).SaveTo(stream)
        End Using
        Return path
    End Function

    Friend Shared Function ReadWav(path As String) As WaveFile
        ' The file stays open only while WaveFile parses it, and Using closes it before the caller
        ' sees the result.
        Using stream As New FileStream(path, FileMode.Open)
            Return New WaveFile(stream)
        End Using
    End Function

    Private Function Peak(signal As DiscreteSignal) As Double
        ' Returns the largest absolute sample. The routing tests count a channel as sounding when
        ' its peak is above 0.1, against input amplitudes of 0.3 or more.
        Return signal.Samples.Max(Function(x) Math.Abs(x))
    End Function

    <Fact>
    Public Sub StereoFileIsFilteredByEachSidesKernel()
        Dim input = WriteWav(Path.Combine(dir, "in.wav"), 44100, 2)
        Dim output = Path.Combine(dir, "out.wav")

        ' The left kernel passes the signal unchanged and the right one halves it, so each output
        ' channel shows which kernel it went through. Mode 0 still yields two filtered channels
        ' for a stereo input.
        Dim result = EQ_Filter.EQF(input, output, WriteFilter(Path.Combine(dir, "l.bin"), 1.0), WriteFilter(Path.Combine(dir, "r.bin"), 0.5), 0)

        Assert.Equal(EQ_Filter.EQFilterReturnValue.Success, result)
        Dim inWav = ReadWav(input), outWav = ReadWav(output)
        Assert.Equal(2, outWav.WaveFmt.ChannelCount)
        For i As Integer = 0 To 9999
            ' A tolerance of 0.001 covers 16-bit quantisation, which is about 0.00003 per step.
            Assert.Equal(CDbl(inWav.Signals(0)(i)), outWav.Signals(0)(i), 0.001)
            Assert.Equal(inWav.Signals(1)(i) * 0.5, outWav.Signals(1)(i), 0.001)
        Next
    End Sub

    ' A boost past full scale clips there instead of wrapping around to the other sign.
    <Fact>
    Public Sub BoostPastFullScaleClips()
        Dim input = WriteWav(Path.Combine(dir, "in.wav"), 44100, 1)
        Dim output = Path.Combine(dir, "out.wav")

        ' A gain of 4 lifts the 0.3-amplitude sine to 1.2, which is beyond full scale.
        EQ_Filter.EQF(input, output, WriteFilter(Path.Combine(dir, "l.bin"), 4.0), WriteFilter(Path.Combine(dir, "r.bin"), 4.0), 0)

        Dim inWav = ReadWav(input), outWav = ReadWav(output)
        For i As Integer = 0 To 9999
            ' The expected value is the input times 4, clamped to [-1, 1]. A sample of 0.3 gives
            ' 1.0, and a sample of 0.2 gives 0.8.
            Assert.Equal(Math.Max(-1, Math.Min(1, inWav.Signals(0)(i) * 4.0)), outWav.Signals(0)(i), 0.001)
        Next
    End Sub

    ' Mode 0 feeds a mono file to the left filter only, 1 to the right only, 2 to both.
    <Theory>
    <InlineData(0, True, False)>
    <InlineData(1, False, True)>
    <InlineData(2, True, True)>
    Public Sub MonoFileIsRoutedByMode(mode As Integer, leftSounds As Boolean, rightSounds As Boolean)
        Dim output = Path.Combine(dir, "out.wav")

        ' Both kernels have unity gain, so a silent side can come only from the routing and not
        ' from the filter.
        Dim result = EQ_Filter.EQF(WriteWav(Path.Combine(dir, "in.wav"), 44100, 1), output, WriteFilter(Path.Combine(dir, "l.bin"), 1.0), WriteFilter(Path.Combine(dir, "r.bin"), 1.0), mode)

        Assert.Equal(EQ_Filter.EQFilterReturnValue.Success, result)
        Dim outWav = ReadWav(output)
        Assert.Equal(2, outWav.WaveFmt.ChannelCount)
        Assert.Equal(leftSounds, Peak(outWav.Signals(0)) > 0.1)
        Assert.Equal(rightSounds, Peak(outWav.Signals(1)) > 0.1)
    End Sub

    ' Below 44100 Hz the kernel is low-passed before it is resampled; above, it is resampled alone.
    <Theory>
    <InlineData(22050)>
    <InlineData(48000)>
    Public Sub OtherRatesKeepTheirRate(rate As Integer)
        Dim output = Path.Combine(dir, "out.wav")

        ' A rate of 22050 or 48000 Hz takes each of the two kernel-resampling branches, and the
        ' output must keep the input's rate.
        Dim result = EQ_Filter.EQF(WriteWav(Path.Combine(dir, "in.wav"), rate, 2), output, WriteFilter(Path.Combine(dir, "l.bin"), 1.0), WriteFilter(Path.Combine(dir, "r.bin"), 1.0), 0)

        Assert.Equal(EQ_Filter.EQFilterReturnValue.Success, result)
        Dim outWav = ReadWav(output)
        Assert.Equal(rate, outWav.WaveFmt.SamplingRate)
        Assert.True(Peak(outWav.Signals(0)) > 0.1)
    End Sub

    <Theory>
    <InlineData("no input", EQ_Filter.EQFilterReturnValue.CantOpenInputFile)>
    <InlineData("output exists", EQ_Filter.EQFilterReturnValue.CantOpenOutputFile)>
    <InlineData("no left", EQ_Filter.EQFilterReturnValue.CantOpenLeftFilter)>
    <InlineData("short left", EQ_Filter.EQFilterReturnValue.WrongSizeLeftFilter)>
    <InlineData("no right", EQ_Filter.EQFilterReturnValue.CantOpenRightFilter)>
    <InlineData("short right", EQ_Filter.EQFilterReturnValue.WrongSizeRightFilter)>
    Public Sub EachFailureHasItsCode(fault As String, expected As EQ_Filter.EQFilterReturnValue)
        ' Each case breaks one input only. A kernel of 512 taps (4096 bytes) is one tap short of
        ' 513, which yields the wrong-size codes.
        Dim input = WriteWav(Path.Combine(dir, "in.wav"), 44100, 2)
        Dim output = Path.Combine(dir, "out.wav")
        Dim left = WriteFilter(Path.Combine(dir, "l.bin"), 1.0, If(fault = "short left", 512, 513))
        Dim right = WriteFilter(Path.Combine(dir, "r.bin"), 1.0, If(fault = "short right", 512, 513))
        If fault = "no input" Then File.Delete(input)
        ' An existing file, even an empty one, is enough to get CantOpenOutputFile.
        If fault = "output exists" Then File.WriteAllText(output, "")
        If fault = "no left" Then File.Delete(left)
        If fault = "no right" Then File.Delete(right)

        Assert.Equal(expected, EQ_Filter.EQF(input, output, left, right, 0))
    End Sub

End Class
