' Filters a WAV file through a pair of 513-tap FIR kernels and writes the result as a new
' two-channel WAV. The kernels are read as raw doubles and treated as designed at 44100 Hz. EQF
' checks and opens the files, loads both kernels with readBIN and resamples them to the input's
' rate with GetHResampled. It then filters one signal per side, clips the samples and saves them.
' When input is mono, the one channel feeds both filters and intMonoProcMode picks which side gets
' a real kernel. On a kernel load failure, EQF closes its streams and deletes the output it has
' just created.
Imports System.IO
Imports NWaves.Audio
Imports NWaves.Filters.Base
Imports NWaves.Filters.Fda
Imports NWaves.Operations
Imports NWaves.Signals
Imports NWaves.Windows

Public Class EQ_Filter

    ''' <summary>
    ''' Zero means success, and each negative value names the file that failed, with separate codes
    ''' for the left and right filters.
    ''' </summary>
    Public Enum EQFilterReturnValue
        Success = 0
        CantOpenInputFile = -1
        CantOpenOutputFile = -2
        CantOpenLeftFilter = -3
        WrongSizeLeftFilter = -4
        CantOpenRightFilter = -5
        WrongSizeRightFilter = -6
    End Enum

    ''' <summary>
    ''' intMonoProcMode only matters for single-channel input. A value of 2 filters both sides, 0
    ''' keeps only the left kernel, and any other value keeps only the right. An output path that
    ''' already exists is refused.
    ''' </summary>
    Public Shared Function EQF(strInputFileName As String, strOutputFileName As String, strLeftFilter As String, strRightFilter As String, intMonoProcMode As Integer) As EQFilterReturnValue

        ' Extensions are forced before the existence checks, so "take1" or "take1.mp3" is looked
        ' up as "take1.wav".
        strInputFileName = ensureWAV(strInputFileName)
        strOutputFileName = ensureWAV(strOutputFileName)
        strLeftFilter = ensureBIN(strLeftFilter)
        strRightFilter = ensureBIN(strRightFilter)

        If Not File.Exists(strInputFileName) Then
            Return EQFilterReturnValue.CantOpenInputFile

        ElseIf File.Exists(strOutputFileName) Then
            Return EQFilterReturnValue.CantOpenOutputFile

        ElseIf Not File.Exists(strLeftFilter) Then
            Return EQFilterReturnValue.CantOpenLeftFilter

        ElseIf Not File.Exists(strRightFilter) Then
            Return EQFilterReturnValue.CantOpenRightFilter
        End If

        Dim inputFileStream As FileStream

        Try
            inputFileStream = New FileStream(strInputFileName, FileMode.Open, FileAccess.Read)

        Catch ex As Exception
            Return EQFilterReturnValue.CantOpenInputFile
        End Try

        Dim waveFile As WaveFile

        Try
            ' The True argument asks NWaves to load samples as normalized floats, which the
            ' clipping below relies on.
            waveFile = New WaveFile(inputFileStream, True)
        Catch ex As Exception
            inputFileStream.Close()
            Return EQFilterReturnValue.CantOpenInputFile
        End Try

        Dim outputFileStream As FileStream

        Try
            ' CreateNew throws if the file appeared after the check above, and that case maps to
            ' CantOpenOutputFile.
            outputFileStream = New FileStream(strOutputFileName, FileMode.CreateNew)
        Catch ex As Exception
            inputFileStream.Close()
            Return EQFilterReturnValue.CantOpenOutputFile
        End Try

        ' Prepare H`s in double format
        Dim leftH(512) As Double, rightH(512) As Double

        ' Read left H filter
        Dim fr = readBIN(strLeftFilter, leftH)
        ' The arrays were declared with upper bound 512, giving 513 elements, so readBIN's -3 size
        ' check passes here.
        If fr <> 0 Then
            inputFileStream.Close()
            outputFileStream.Close()
            ' The just-created output is deleted so that a retry is not refused by the existence
            ' check.
            File.Delete(strOutputFileName)

            If fr = -3 Then
                Return EQFilterReturnValue.CantOpenLeftFilter
            ElseIf fr = -2 Then
                Return EQFilterReturnValue.WrongSizeLeftFilter
            ElseIf fr = -1 Then
                Return EQFilterReturnValue.CantOpenLeftFilter
            End If
        End If

        ' Read right H filter
        fr = readBIN(strRightFilter, rightH)
        If fr <> 0 Then
            inputFileStream.Close()
            outputFileStream.Close()
            File.Delete(strOutputFileName)

            If fr = -3 Then
                Return EQFilterReturnValue.CantOpenRightFilter
            ElseIf fr = -2 Then
                Return EQFilterReturnValue.WrongSizeRightFilter
            ElseIf fr = -1 Then
                Return EQFilterReturnValue.CantOpenRightFilter
            End If
        End If

        Dim leftKernel, rightKernel As Double()

        ' Input with two or more signals uses both kernels whatever the mode.
        If (intMonoProcMode = 2 Or waveFile.Signals.Count >= 2) Then
            leftKernel = GetHResampled(44100, leftH, waveFile.WaveFmt.SamplingRate)
            rightKernel = GetHResampled(44100, rightH, waveFile.WaveFmt.SamplingRate)

        Else
            If intMonoProcMode = 0 Then
                leftKernel = GetHResampled(44100, leftH, waveFile.WaveFmt.SamplingRate)
                ' A zero kernel of the same length makes the unused side silent while keeping both
                ' outputs the same length.
                rightKernel = New Double(leftKernel.Length - 1) {}

            Else
                rightKernel = GetHResampled(44100, rightH, waveFile.WaveFmt.SamplingRate)
                leftKernel = New Double(rightKernel.Length - 1) {}
            End If
        End If

        Dim ls, rs As DiscreteSignal

        ' Mono input is duplicated, so the output always has two channels.
        If waveFile.WaveFmt.ChannelCount >= 2 Then
            ls = waveFile.Signals(0)
            rs = waveFile.Signals(1)
        Else
            ls = waveFile.Signals(0)
            rs = waveFile.Signals(0)
        End If

        Dim leftFir = New FirFilter(leftKernel)
        Dim rightFir = New FirFilter(rightKernel)

        Dim lso = leftFir.ApplyTo(ls, FilteringMethod.Auto)
        Dim rso = rightFir.ApplyTo(rs, FilteringMethod.Auto)

        ' Clip at full scale: SaveTo wraps a sample at or past +1 around to the other sign.
        ' 32767 / 32768 is the largest value that every sample size keeps.
        For Each samples In {lso.Samples, rso.Samples}
            For i As Integer = 0 To samples.Length - 1
                samples(i) = Math.Max(-1.0F, Math.Min(32767 / 32768.0F, samples(i)))
            Next
        Next

        ' Write file
        Dim outFile = New WaveFile({lso, rso}, waveFile.WaveFmt.BitsPerSample)
        ' True makes SaveTo scale the normalized floats to the source bit depth.
        outFile.SaveTo(outputFileStream, True)

        Trace.WriteLine("ls: " & lso.Samples.Length.ToString)
        Trace.WriteLine("rs: " & rso.Samples.Length.ToString)

        inputFileStream.Close()
        outputFileStream.Flush()
        outputFileStream.Close()

        Return EQFilterReturnValue.Success
    End Function

    ''' <summary>
    ''' Upsampling resamples the kernel directly. Downsampling first low-passes at the new Nyquist
    ''' frequency to avoid aliasing. For example, going from 44100 to 22050 gives a cutoff of 22050
    ''' / 44100 / 2 = 0.25 of the filter rate, which is 11025 Hz.
    ''' </summary>
    Public Shared Function GetHResampled(filterSampleRate As Integer, h As Double(), newSampleRate As Integer) As Double()

        Dim hres As Double()

        If newSampleRate >= filterSampleRate Then
            hres = ToDoubleArray(Operation.Resample(New DiscreteSignal(filterSampleRate, ToFloatArray(h)), newSampleRate).Samples)
        Else
            Dim lpf = DesignFilter.FirWinLp(101, newSampleRate / filterSampleRate / 2, WindowType.Blackman)
            Dim lowPass = New FirFilter(lpf)
            Dim filtered = lowPass.ApplyTo(New DiscreteSignal(filterSampleRate, ToFloatArray(h)))

            ' Get result
            Dim tmp(h.Length - 1) As Single
            ' A 101-tap linear-phase filter delays its output by (101 - 1) / 2 = 50 samples.
            ' Starting the copy at 50 realigns the kernel and keeps its original length.
            Array.Copy(filtered.Samples, 50, tmp, 0, tmp.Length)
            filtered = New DiscreteSignal(filterSampleRate, tmp)

            ' The same low-pass is handed to Resample as its anti-aliasing filter.
            hres = ToDoubleArray(Operation.Resample(filtered, newSampleRate, lowPass).Samples)
        End If
        Return hres
    End Function

    Private Shared Function ensureWAV(path As String) As String
        Return ensureExtension(path, "wav")
    End Function

    Private Shared Function ensureBIN(path As String) As String
        Return ensureExtension(path, "bin")
    End Function

    Private Shared Function ensureExtension(path As String, ext As String) As String
        ' ChangeExtension replaces any existing extension or adds one, so "eq.dat" becomes
        ' "eq.bin".
        If Not System.IO.Path.GetExtension(path).Equals(ext) Then
            Return IO.Path.ChangeExtension(path, ext)
        Else
            Return path
        End If
    End Function

    ''' <summary>
    ''' Fills h from a raw file of 8-byte doubles in machine byte order. h must hold exactly 513
    ''' values and the file must be exactly 513 * 8 = 4104 bytes; returns -3 or -2 otherwise, -1 when
    ''' the file can't be read, and 0 on success.
    ''' </summary>
    Public Shared Function readBIN(strFilter As String, ByRef h() As Double) As Integer
        If h.Length <> 513 Then Return -3

        Dim bytes As Byte()

        Try
            bytes = File.ReadAllBytes(strFilter)
        Catch ex As Exception
            Return -1
        End Try

        If bytes.Length <> h.Length * 8 Then Return -2

        ' BlockCopy counts in bytes, so 4104 bytes fill all 513 doubles.
        Buffer.BlockCopy(bytes, 0, h, 0, bytes.Length)

        Return 0
    End Function

    Private Shared Function ToFloatArray(d() As Double) As Single()
        Dim tmp(d.Length - 1) As Single
        For i As Integer = 0 To d.Length - 1
            ' This narrows to Single because NWaves signals hold floats, so kernel precision drops
            ' to about seven digits.
            tmp(i) = d(i)
        Next
        Return tmp
    End Function

    Private Shared Function ToDoubleArray(d() As Single) As Double()
        Dim tmp(d.Length - 1) As Double

        For i As Integer = 0 To d.Length - 1
            ' This widens back to Double without loss, so the kernel passed to FirFilter holds the
            ' resampled float values exactly.
            tmp(i) = d(i)
        Next

        Return tmp
    End Function

End Class
