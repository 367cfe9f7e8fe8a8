Option Strict Off

Imports System.IO

Public Class frmEQF

    <System.Runtime.InteropServices.DllImport("user32.dll", _
     CharSet:=System.Runtime.InteropServices.CharSet.Unicode, SetLastError:=True, CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)> _
     Public Shared Function SetForegroundWindow(ByVal handle As IntPtr) _
     As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Bool)> Boolean
    End Function
    Private Declare Function BringWindowToTop _
                    Lib "user32" (ByVal hwnd As IntPtr) As Integer

    Private Sub btnLeftEQF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeftEQF.Click

        Dim DialogueLeftEQF As New OpenFileDialog()
        Dim NewDir As Integer

        'FILTER TO ONLY .BIN FILES
        DialogueLeftEQF.Filter = "EQFilterFiles|*.bin"
        DialogueLeftEQF.Title = "Select Left EQ Filter"
        'Determine initial directory
        DialogueLeftEQF.InitialDirectory = My.Settings.LeftFiltDirectory

        'SHOW DIALOG BOX AND SELECT FILE
        If DialogueLeftEQF.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'DISPLAY EQ FILTER AND SAVE DIRECTORY
            lblLeftEQF.Text = DialogueLeftEQF.FileName
            'Save path
            My.Settings.LeftFilter = lblLeftEQF.Text
            'Save Directory
            NewDir = lblLeftEQF.Text.LastIndexOf(Path.DirectorySeparatorChar)
            ' Keeps the trailing separator: "C:\Filters\L.bin" gives "C:\Filters\". With no
            ' separator the index is -1 and the result is "".
            My.Settings.LeftFiltDirectory = lblLeftEQF.Text.Substring(0, NewDir + 1)
        End If
    End Sub

    ''' <summary>
    ''' The setting is named RightFilt, not RightFilter, to match the designer binding.
    ''' </summary>
    Private Sub btnRightEQF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRightEQF.Click

        Dim DialogueRightEQF As New OpenFileDialog()
        Dim NewDirTwo As Integer

        'FILTER TO ONLY .BIN FILES
        DialogueRightEQF.Filter = "EQFilterFiles|*.bin"
        DialogueRightEQF.Title = "Select Right EQ Filter"
        'Determine initial directory
        DialogueRightEQF.InitialDirectory = My.Settings.RightFiltDirectory

        'SHOW DIALOG BOX AND SELECT FILE
        If DialogueRightEQF.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'DISPLAY EQ FILTER AND SAVE DIRECTORY
            lblRightEQF.Text = DialogueRightEQF.FileName
            'Save path
            My.Settings.RightFilt = lblRightEQF.Text
            'Save Directory
            NewDirTwo = lblRightEQF.Text.LastIndexOf(Path.DirectorySeparatorChar)
            My.Settings.RightFiltDirectory = lblRightEQF.Text.Substring(0, NewDirTwo + 1)

        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Dim InputWavDialog As New OpenFileDialog()
        Dim iGetFolder As Integer
        Dim strInputFileName As String = ""

        'ADD FILES TO LIST
        'FILTER .WAV FILES
        InputWavDialog.Filter = "(*.wav)|*.wav"
        InputWavDialog.Title = "Select .wav files to process"
        'Allow multiple files to be selected 
        InputWavDialog.Multiselect = True
        'Seet initial directory based on previous selection
        InputWavDialog.InitialDirectory = My.Settings.AddFilesDirectory

        ' Falls back to C:\ when the remembered folder has been removed or was never set.
        If (My.Computer.FileSystem.DirectoryExists(InputWavDialog.InitialDirectory) = False) Then
            InputWavDialog.InitialDirectory = "C:\"
        End If

        If InputWavDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim strEachItem As String
            'Fill listbox with files, but not if files are already in the list box
            For Each strEachItem In InputWavDialog.FileNames
                strInputFileName = strEachItem
                'Add new files to list box, but alphabetical order is not maintained  
                If lbxFiles.FindStringExact(strInputFileName) < 0 Then
                    lbxFiles.Items.Add(strInputFileName)
                End If
                lblCounter.Text = CStr(lbxFiles.Items.Count)
            Next

            'Deterime what the most recent file directory used was and store so dialog will start there next time to be more consistent for the user
            iGetFolder = strInputFileName.LastIndexOf(Path.DirectorySeparatorChar)
            ' Only the last selected file's folder is stored. The loop always sets it, because OK
            ' means at least one file was chosen.
            My.Settings.AddFilesDirectory = strInputFileName.Substring(0, iGetFolder + 1)

        End If

    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemove.Click
        Dim iSelected As Integer
        'REMOVE SELECTED FILES FROM LIST
        ' Takes the selected indices from the last, since RemoveAt shifts the later indices down
        ' and, under Mono, clears the selection.
        For Each iSelected In lbxFiles.SelectedIndices.Cast(Of Integer).Reverse().ToArray()
            lbxFiles.Items.RemoveAt(iSelected)
            ' Option Strict Off lets the Integer count go straight into Text.
            lblCounter.Text = lbxFiles.Items.Count
        Next
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        'CLEAR FILES FROM LIST
        lbxFiles.Items.Clear()
        lblCounter.Text = lbxFiles.Items.Count
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseOutputFolder.Click
        Dim FolderBrowseDialog As New FolderBrowserDialog()
        FolderBrowseDialog.SelectedPath = My.Settings.OutputFolder

        If My.Computer.FileSystem.DirectoryExists(My.Settings.OutputFolder) Then
            lblOutputFolder.Text = My.Settings.OutputFolder
            FolderBrowseDialog.SelectedPath = My.Settings.OutputFolder
        Else
            ' lblOutputFolder is bound to the OutputFolder setting, so clearing the label also
            ' clears the stored folder.
            lblOutputFolder.Text = ""
            FolderBrowseDialog.SelectedPath = "C:\"
        End If

        If FolderBrowseDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lblOutputFolder.Text = FolderBrowseDialog.SelectedPath
            'Determine what the last output directory used was and store is so dialog will start there next time
            My.Settings.OutputFolder = lblOutputFolder.Text
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStart.Click

        Dim iReply As DialogResult
        Dim strMessage As String
        Dim strMsgFilterError As String
        Dim iCounter As Integer
        Dim strFileName As String
        Dim iFileNameExtPeriod As Integer
        Dim iFileNameExtPath As Integer
        Dim strFilePath As String
        Dim strFileNameOnly As String
        Dim strFileExt As String
        Dim strFilenameModifier As String
        Dim strOutputFileName As String
        ' 0 = Left Only, 1 = Right Only, 2 = Left and Right, in the order of the combo's items.
        Dim iMonoOutMode As Integer = cbxMonoInputTo.SelectedIndex
        Dim strLeftEQFPath As String
        Dim strRightEQFPath As String
        Dim blnWriteOutput As Boolean
        Dim blnOverwriteAll As Boolean
        Dim iFiltError As Integer = 0
        Dim OverwriteMsg As OverwriteDialog

        'SPECIFY ZERO FILTER FILE
        strLeftEQFPath = System.Windows.Forms.Application.StartupPath + "\ZeroFilt.bin"
        strRightEQFPath = System.Windows.Forms.Application.StartupPath + "\ZeroFilt.bin"

        'PRECONDITIONS
        'Stereo requires one EQF file
        If iMonoOutMode = 2 And lblLeftEQF.Text = "" And lblRightEQF.Text = "" Then
            'ERROR: Stereo option but not Right and Right EQ Filters selected
            MsgBox("Left and Right EQ Filters must be selected", , "Files Missing")
            Exit Sub
        End If

        If (iMonoOutMode = 0 Or iMonoOutMode = 2) _
        And (lblLeftEQF.Text = "") Then
            'ERROR: Stereo option but not Left EQ Filters selected 
            MsgBox("Left EQ Filter must be selected", , "File Missing")
            Exit Sub
        End If

        If (iMonoOutMode = 1 Or iMonoOutMode = 2) _
        And (lblRightEQF.Text = "") Then
            'ERROR: Stereo option but not Right EQ Filters selected 
            MsgBox("Right EQ Filter must be selected", , "File Missing")
            Exit Sub
        End If

        strLeftEQFPath = lblLeftEQF.Text
        strRightEQFPath = lblRightEQF.Text

        ' A side that the mono mode does not require gets ZeroFilt.bin from the application
        ' folder, so EQ_Filter always receives two filter paths.
        If lblLeftEQF.Text = "" Then
            strLeftEQFPath = System.Windows.Forms.Application.StartupPath + "\ZeroFilt.bin"
        End If

        If lblRightEQF.Text = "" Then
            strRightEQFPath = System.Windows.Forms.Application.StartupPath + "\ZeroFilt.bin"
        End If

        If lbxFiles.Items.Count = 0 Then
            'ERROR: No files selected 
            MsgBox("Select files to filter", , "File Missing")
            Exit Sub
        End If

        ' Clearing the text here means strFilenameModifier below is empty under "None".
        If cbxFilenameModfr.SelectedIndex = 0 Then
            tbxFilenameModfr.Text = ""
        End If

        If cbxFilenameModfr.SelectedIndex > 0 Then
            If tbxFilenameModfr.Text = "" Then
                MsgBox("Enter Filename Modifier", , "Entry Missing")
                Exit Sub
            End If
        End If

        If lblOutputFolder.Text = "" Then
            'ERROR: Output folder
            MsgBox("Select Output Folder", , "Entry Missing")
            Exit Sub
        End If

        'PRECONDITIONS PASSED - PROCESS FILES NOW - each file at a time

        'Initialize this way for each new set of selected files
        strMsgFilterError = ""
        strFilenameModifier = tbxFilenameModfr.Text
        iCounter = 0
        blnOverwriteAll = False
        ' Each item must contain a period after its last separator, as every .wav entry does. The
        ' name length below depends on it.
        For Each strFileName In lbxFiles.Items
            blnWriteOutput = True

            'Separate file path from file name
            iFileNameExtPath = strFileName.LastIndexOf(Path.DirectorySeparatorChar)
            'Determine if file is .wav or something else
            iFileNameExtPeriod = strFileName.LastIndexOf(".")

            'Actual File Path 
            'Extract file path from listbox file, starting at beginning of file path ending with "\"
            strFilePath = strFileName.Substring(0, iFileNameExtPath + 1)

            'File Name only
            'Select the name of the file (between last '\' and last '.')         
            strFileNameOnly = strFileName.Substring(iFileNameExtPath + 1, iFileNameExtPeriod - iFileNameExtPath - 1)

            'Get extension of file, without '.'
            strFileExt = strFileName.Substring(iFileNameExtPeriod + 1)

            'Determine if file modifier should be prefix or suffix
            If cbxFilenameModfr.SelectedIndex = 1 Then
                ' Modifier "EQ" gives "EQ_take1" here and "take1_EQ" for the suffix.
                strFileNameOnly = strFilenameModifier + "_" + strFileNameOnly
            ElseIf cbxFilenameModfr.SelectedIndex = 2 Then
                strFileNameOnly = strFileNameOnly + "_" + strFilenameModifier
            End If

            'ConcatEnate output File Path, File Name, Extension back together
            'If file has existed, from prior Filtering, don't write it if user doesn't allow it.
            strOutputFileName = lblOutputFolder.Text + "\" + strFileNameOnly + "." + strFileExt
            If File.Exists(strOutputFileName) Then

                If Not blnOverwriteAll Then

                    OverwriteMsg = New OverwriteDialog
                    OverwriteMsg.lblOverwriteText.Text = "This file " + ControlChars.NewLine + "    " + strOutputFileName + ControlChars.NewLine + "already exists." + ControlChars.NewLine + "Overwrite?"
                    ' Any reply other than No, Ignore or Cancel leaves blnWriteOutput True, so the
                    ' file is overwritten. Cancel leaves earlier outputs in place and the progress
                    ' bar where it stands.
                    Dim reply As DialogResult = OverwriteMsg.ShowDialog
                    OverwriteMsg.Dispose()
                    If reply = Windows.Forms.DialogResult.No Then
                        'Don't write if file exists
                        blnWriteOutput = False
                    ElseIf reply = Windows.Forms.DialogResult.Ignore Then
                        'Don't ask again, overwrite this file and all following ones.
                        blnOverwriteAll = True
                    ElseIf reply = Windows.Forms.DialogResult.Cancel Then
                        'Stop entire batch process
                        Exit Sub
                    End If
                End If
            End If

            If blnWriteOutput Then
                ' The user has agreed to overwrite, and EQ_Filter refuses an existing output.
                If File.Exists(strOutputFileName) Then File.Delete(strOutputFileName)
                iFiltError = EQF_DLL.EQ_Filter.EQF(strFileName, strOutputFileName, strLeftEQFPath, strRightEQFPath, iMonoOutMode)

                If iFiltError <> EQF_DLL.EQ_Filter.EQFilterReturnValue.Success Then
                    Select Case iFiltError
                        Case EQF_DLL.EQ_Filter.EQFilterReturnValue.CantOpenInputFile
                            strMsgFilterError = "ERROR: Cannot open input wav file " + ControlChars.NewLine + strFileName
                        Case EQF_DLL.EQ_Filter.EQFilterReturnValue.CantOpenOutputFile
                            strMsgFilterError = "ERROR: Cannot create output file " + ControlChars.NewLine + strOutputFileName
                        Case EQF_DLL.EQ_Filter.EQFilterReturnValue.CantOpenLeftFilter
                            strMsgFilterError = "ERROR: Cannot open left filter file " + ControlChars.NewLine + strLeftEQFPath
                        Case EQF_DLL.EQ_Filter.EQFilterReturnValue.WrongSizeLeftFilter
                            strMsgFilterError = "ERROR: Left filter file not in proper format " + ControlChars.NewLine + strLeftEQFPath
                        Case EQF_DLL.EQ_Filter.EQFilterReturnValue.CantOpenRightFilter
                            strMsgFilterError = "ERROR: Cannot open right filter file " + ControlChars.NewLine + strRightEQFPath
                        Case EQF_DLL.EQ_Filter.EQFilterReturnValue.WrongSizeRightFilter
                            strMsgFilterError = "ERROR: Right filter file not in proper format " + ControlChars.NewLine + strRightEQFPath
                    End Select

                    MsgBox(strMsgFilterError)

                    Exit Sub
                End If

            End If

            ' Skipped files still count, so the bar reaches 100 even when some outputs are not
            ' written.
            iCounter += 1

            ' Example: file 3 of 8 gives 37.5, which Option Strict Off converts to 38 for Value.
            ProgressBar1.Value = 100 * iCounter / (lbxFiles.Items.Count)

        Next

        'SHOW MESSAGE THAT FILTERING IS COMPLETE
        strMessage = "Filtering is complete." + ControlChars.NewLine + "Do you want to process more files?"
        'RESET PROGRESS BAR
        ProgressBar1.Value = 0

        ' Yes keeps the file list and settings for another run; No closes the form.
        iReply = MessageBox.Show(strMessage, "Done", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        'DETERMINE IF USER WANTS TO EXIT PROGRAM 
        If iReply = DialogResult.No Then

            ' Closing raises FormClosing, which saves the settings.
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' By now the designer has loaded the filter and output labels from the settings through their
    ''' bindings.
    ''' </summary>
    Private Sub frmEQF_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'SET DEFAULT MONO OPTION
        cbxMonoInputTo.SelectedIndex = 0
        cbxFilenameModfr.SelectedIndex = 0

        'RAISE APPLICATION
        SetForegroundWindow(Me.Handle)
        Call BringWindowToTop(Me.Handle)

        'CLEAR FILES
        If My.Computer.FileSystem.FileExists(My.Settings.RightFilt) = False Then
            lblRightEQF.Text = ""
        End If

        If My.Computer.FileSystem.FileExists(My.Settings.LeftFilter) = False Then
            lblLeftEQF.Text = ""
        End If

    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem1.Click
        Dim AboutForm As New About
        AboutForm.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripMenuItem.Click
        Dim InstructionsForm As New Instructions
        InstructionsForm.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripMenuItem.MouseEnter
        HelpToolStripMenuItem.ForeColor = Color.FromArgb(47, 65, 155)
    End Sub

    Private Sub HelpToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripMenuItem.MouseLeave
        HelpToolStripMenuItem.ForeColor = Color.White
    End Sub

    Private Sub AboutToolStripMenuItem1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem1.MouseEnter
        AboutToolStripMenuItem1.ForeColor = Color.FromArgb(47, 65, 155)
    End Sub

    Private Sub AboutToolStripMenuItem1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem1.MouseLeave
        AboutToolStripMenuItem1.ForeColor = Color.White
    End Sub

    Private Sub frmEQF_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Settings changed during the session are written to disk only here.
        My.Settings.Save()
    End Sub

End Class
