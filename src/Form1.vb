' Converts each .msg file in a chosen source folder into an .eml file in a chosen output folder,
' on a background thread, optionally walking subfolders too. The folder pickers fill the
' source_path and saving_path fields, and any of the three convert commands starts ThreadTask.
' ThreadTask checks both paths, shows a notice, then converts the top folder and, when CheckBox1
' is checked, lets FolderRecursive mirror and convert each subfolder. Saving_MSG_As_EML_Files uses
' a Redemption RDOSession per folder, stops after five .msg files in each folder, and reports
' progress to the form through Invoke. Every failure is appended to the shared failed field, which
' is cleared at the start of each run and shown in the logs box at the end.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading

Public Class Form1
    ''' <summary>
    ''' Holds the most recently started conversion thread, and the convert handlers test IsAlive on
    ''' it to refuse a second run.
    ''' </summary>
    Private trd As Thread
    ''' <summary>
    ''' Set only by the source pickers. ThreadTask and FolderRecursive read it, and FolderRecursive
    ''' uses its length to cut each subfolder path down to its relative part.
    ''' </summary>
    Dim source_path As String
    Dim saving_path As String
    ''' <summary>
    ''' Collects one "path: message" line per failed file or folder from every level of a run.
    ''' ThreadTask clears it before converting and shows it once the run ends.
    ''' </summary>
    Dim failed As String
    ''' <summary>
    ''' One of three identical source pickers (Button1, source and the menu item). Cancelling the
    ''' dialog keeps the previously chosen path.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim result As DialogResult
        Dim fbfd As FolderBrowserDialog = New FolderBrowserDialog()
        fbfd.Description = "Select the source folder path"
        result = fbfd.ShowDialog
        If (result = Windows.Forms.DialogResult.OK) Then
            source_path = fbfd.SelectedPath
            source_text.Text = fbfd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Sets the output folder. Cancelling the dialog keeps the previous choice.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim result As DialogResult
        Dim fbfd As FolderBrowserDialog = New FolderBrowserDialog()
        fbfd.Description = "Select the source folder path"
        result = fbfd.ShowDialog
        If (result = Windows.Forms.DialogResult.OK) Then
            saving_path = fbfd.SelectedPath
            saving_text.Text = fbfd.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread in a fixed order: validate paths, show the notice, clear failed,
    ''' convert, then update the form once.
    ''' </summary>
    Private Sub ThreadTask()
        ' In VB, comparing a String that is Nothing with "" gives True, so a folder that was never
        ' picked is caught here as well as an empty one.
        If source_path = "" Then
            MessageBox.Show("Please Select MSG Folder", "BriviRia MSG to EML Converter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
        Else
            If saving_path = "" Then
                MessageBox.Show("Please Select saving Folder", "BriviRia MSG to EML Converter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
            Else
                ' Conversion goes ahead only when this box returns Ok.
                Dim message As String = "This is Demo version!" & vbCrLf & vbCrLf & "DEMO LIMITATION- Convert only 5 emails per folders." & vbCrLf & vbCrLf & "BuyNow Licensed Version & Remove DEMO LIMITATION." & vbCrLf & vbCrLf
                Dim demo As MsgBoxResult = MsgBox(message, MsgBoxStyle.OkOnly, "BriviRia MSG to EML Converter")
                If demo = MsgBoxResult.Ok Then
                    failed = ""

                    ' When the box is checked, the subfolders of the source are processed as well.
                    If CheckBox1.Checked = True Then

                        Dim baseDir As DirectoryInfo = New DirectoryInfo(source_path)

                        ' The top folder's files are converted before any subfolder. When there
                        ' are no subfolders, only the top folder is converted.
                        If baseDir.GetDirectories.Count > 0 Then

                            Saving_MSG_As_EML_Files(source_path, saving_path)

                            FolderRecursive(baseDir)
                        Else
                            Saving_MSG_As_EML_Files(source_path, saving_path)

                        End If
                        ' Files and folders that failed are listed in the log box below.
                        MessageBox.Show("Conversion process completed", "BriviRia MSG to EML Converter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)


                    Else
                        Saving_MSG_As_EML_Files(source_path, saving_path)
                        MessageBox.Show("Conversion process completed", "BriviRia MSG to EML Converter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)

                    End If
                    ' Invoke runs this on the UI thread and waits for it. With failures, the log
                    ' ends with "Not converted:" followed by the collected lines; otherwise it
                    ' shows only the output location.
                    Me.Invoke(Sub()
                                  ProgressBar1.Value = 0
                                  logs.Text = "Conversion Completed" & vbCrLf & "All Converted emails are located on" & vbCrLf & saving_path & If(failed = "", "", vbCrLf & "Not converted:" & vbCrLf & failed)
                              End Sub)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks depth first: for each child it creates the mirrored output folder, converts that
    ''' child's files, and then descends into it. A parent's files are therefore written before its
    ''' children's files.
    ''' </summary>
    Private Sub FolderRecursive(ByVal baseDir As DirectoryInfo)

        ' This rewrites the attribute flags of each source folder, clearing read-only, hidden and
        ' similar flags, before its children are listed. On read-only media the flags stay as
        ' they are, and the folder is still read.
        Try
            baseDir.Attributes = FileAttributes.Normal
        Catch ex As System.Exception
        End Try

        For Each Item As DirectoryInfo In baseDir.GetDirectories
            ' A folder that can't be read or written is listed as not converted, and its
            ' siblings go on.
            Try
                Dim s As String = Item.FullName
                ' This maps the source tree onto the output tree. For example, with C:\in as source
                ' and C:\out as output, C:\in\a\b becomes C:\out\a\b, and with the drive root C:\
                ' as source, C:\a becomes C:\out\a.
                s = saving_path.TrimEnd(Path.DirectorySeparatorChar) & s.Substring(source_path.TrimEnd(Path.DirectorySeparatorChar).Length)
                ' Creates any missing intermediate folders and does nothing if the folder already
                ' exists.
                IO.Directory.CreateDirectory(s)

                Saving_MSG_As_EML_Files(Item.FullName, s)

                ' A failure while listing the child's own subfolders inside this call reaches the
                ' Catch below, so the child is recorded as a whole.
                FolderRecursive(Item)
            Catch ex As System.Exception
                failed &= Item.FullName & ": " & ex.Message & vbCrLf
            End Try
        Next Item
    End Sub
    ''' <summary>
    ''' The parameters shadow the fields of the same names, so inside this method source_path and
    ''' saving_path are the current folder pair, not the top-level choices.
    ''' </summary>
    Private Sub Saving_MSG_As_EML_Files(ByVal source_path As String, ByVal saving_path As String)

        Dim baseDir As DirectoryInfo = New DirectoryInfo(source_path)
        ' This listing runs before the Try. When the method is called from FolderRecursive, a
        ' folder that can't be listed is caught and recorded there.
        Dim fileArray As FileInfo() = baseDir.GetFiles
        Dim f As FileInfo
        Try
            ' If creating the session or logging on throws, the outer Catch records the whole
            ' folder and none of its files are converted.
            Dim session As Redemption.RDOSession = New Redemption.RDOSession
            session.Logon()
            Dim j As Integer = 0
            Dim i As Integer = 0
            Dim ExistingPath As String
            Dim eml_saving As String
            For Each f In fileArray

                ' The match ignores case, so ".MSG" files are converted too.
                Select Case f.Extension.ToLower
                    Case ".msg"
                        ' j counts every .msg file that is attempted, failed ones included. With
                        ' seven files where the second fails, files 1, 3, 4 and 5 are saved, and
                        ' files 6 and 7 are never reached.
                        j = j + 1
                        ExistingPath = source_path + "\\" + f.Name
                        eml_saving = saving_path + "\\" + f.Name
                        ' Only the file's extension changes, so D:\out.msg\a.msg becomes
                        ' D:\out.msg\a.eml.
                        eml_saving = Path.ChangeExtension(eml_saving, ".eml")
                        ' A file that can't be read or saved is listed as not converted, and the
                        ' rest of the folder goes on.
                        Try
                            Dim message As Redemption.RDOMail = session.GetMessageFromMsgFile(ExistingPath, False)
                            message.SaveAs(eml_saving, Redemption.rdoSaveAsType.olRFC822)
                            message = Nothing
                            Threading.Thread.Sleep(1)
                            ' The log box shows only the most recent saved path while a run is
                            ' going.
                            Me.Invoke(Sub() logs.Text = eml_saving)
                        Catch ex As System.Exception
                            failed &= ExistingPath & ": " & ex.Message & vbCrLf
                        End Try

                        ' Returning here skips the progress update for the fifth file and leaves
                        ' the rest of the folder unprocessed.
                        If j = 5 Then
                            Exit Sub
                        End If

                        ' i cycles through 1..100, so Value stays within the ProgressBar's default
                        ' Maximum of 100. Because of the five-file exit above, it reaches at most
                        ' 4 here.
                        If i > 99 Then
                            i = 0
                        End If
                        i += 1
                        ' Invoke is synchronous, so the lambda reads the current value of i before
                        ' the loop moves on.
                        Me.Invoke(Sub()
                                      ProgressBar1.Value = i
                                      ProgressBar1.Visible = True
                                      UpdateStyles()
                                  End Sub)

                End Select
            Next
        Catch ex As System.Exception
            failed &= source_path & ": " & ex.Message & vbCrLf
        End Try

    End Sub

    Private Delegate Sub ShowProgressBarCallBack()
    Private Sub ShowProgressBar()

        Dim i As Integer

        While True
            If i < 100 Then
                i = i + 1
            Else
                i = 0

            End If
            ProgressBar1.Value = i
            ProgressBar1.Visible = True
            UpdateStyles()
        End While
    End Sub

    Private Sub ConvertMSGtoEML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertMSGtoEML.Click

        ' A background thread keeps the form responsive and does not keep the process alive after
        ' close. A click while trd still runs is ignored, so only one conversion runs at a time.
        If Me.trd IsNot Nothing AndAlso Me.trd.IsAlive Then Exit Sub
        Me.trd = New Thread(AddressOf Me.ThreadTask)
        Me.trd.IsBackground = True
        Me.trd.Start()

    End Sub

    ''' <summary>
    ''' Every close path goes through here, including the Exit menu, the Exit button and the Cancel
    ''' button. Yes also closes the about box through My.Forms, and No cancels the close.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim msgClose As MsgBoxResult = MsgBox("Are you sure, You want to close this software?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "BriviRia MSG to EML Converter")
        If msgClose = MsgBoxResult.Yes Then
            My.Forms.AboutBox1.Close()
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ThreadTask runs on a worker thread and hands its updates of logs.Text and ProgressBar1
        ' to this thread through Invoke. Its message boxes stay on the worker thread, and under
        ' Mono a modal box disables the other open forms from there, so this check stays off.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    ''' <summary>
    ''' Behaves the same as Button1_Click.
    ''' </summary>
    Private Sub source_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles source.Click
        Dim result As DialogResult
        Dim fbfd As FolderBrowserDialog = New FolderBrowserDialog()
        fbfd.Description = "Select the source folder path"
        result = fbfd.ShowDialog
        If (result = Windows.Forms.DialogResult.OK) Then
            source_path = fbfd.SelectedPath
            source_text.Text = fbfd.SelectedPath
        End If
    End Sub


    ''' <summary>
    ''' Behaves the same as Button1_Click.
    ''' </summary>
    Private Sub SelectSourceFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectSourceFolderToolStripMenuItem.Click
        Dim result As DialogResult
        Dim fbfd As FolderBrowserDialog = New FolderBrowserDialog()
        fbfd.Description = "Select the source folder path"
        result = fbfd.ShowDialog
        If (result = Windows.Forms.DialogResult.OK) Then
            source_path = fbfd.SelectedPath
            source_text.Text = fbfd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Behaves the same as Button2_Click and sets the output folder.
    ''' </summary>
    Private Sub destination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles destination.Click
        Dim result As DialogResult
        Dim fbfd As FolderBrowserDialog = New FolderBrowserDialog()
        fbfd.Description = "Select the source folder path"
        result = fbfd.ShowDialog
        If (result = Windows.Forms.DialogResult.OK) Then
            saving_path = fbfd.SelectedPath
            saving_text.Text = fbfd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Behaves the same as Button2_Click and sets the output folder.
    ''' </summary>
    Private Sub SelectSaveFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectSaveFolderToolStripMenuItem.Click
        Dim result As DialogResult
        Dim fbfd As FolderBrowserDialog = New FolderBrowserDialog()
        fbfd.Description = "Select the source folder path"
        result = fbfd.ShowDialog
        If (result = Windows.Forms.DialogResult.OK) Then
            saving_path = fbfd.SelectedPath
            saving_text.Text = fbfd.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Uses the same single-run guard and background thread setup as ConvertMSGtoEML_Click.
    ''' </summary>
    Private Sub convert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles convert.Click
        If Me.trd IsNot Nothing AndAlso Me.trd.IsAlive Then Exit Sub
        Me.trd = New Thread(AddressOf Me.ThreadTask)
        Me.trd.IsBackground = True
        Me.trd.Start()
    End Sub

    ''' <summary>
    ''' Uses the same single-run guard and background thread setup as ConvertMSGtoEML_Click.
    ''' </summary>
    Private Sub ConvertMSGToEMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertMSGToEMLToolStripMenuItem.Click
        If Me.trd IsNot Nothing AndAlso Me.trd.IsAlive Then Exit Sub
        Me.trd = New Thread(AddressOf Me.ThreadTask)
        Me.trd.IsBackground = True
        Me.trd.Start()
    End Sub

    ''' <summary>
    ''' Goes through Close, so the FormClosing confirmation still applies.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub Exit_software_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_software.Click
        Me.Close()
    End Sub
    Private Sub BCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancel.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Opens the about box modally, with this form as its owner.
        My.Forms.AboutBox1.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Opens the help PDF from the application folder through the shell, which uses the default
    ''' viewer. A missing file or a missing viewer throws, and the error is shown in a box.
    ''' </summary>
    Private Sub SoftwareContentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoftwareContentToolStripMenuItem.Click
        Try
            Dim p As New System.Diagnostics.ProcessStartInfo
            With p
                .FileName = System.IO.Path.Combine(Application.StartupPath, "msgemlhelp.pdf")
                .UseShellExecute = True
            End With
            Dim helpProcess As New System.Diagnostics.Process
            helpProcess.StartInfo = p
            helpProcess.Start()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchase page through the shell in the default browser. A launch failure is shown
    ''' in a box.
    ''' </summary>
    Private Sub BuyNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.briviria.com/convert-msg-to-eml-file.html")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Behaves the same as SoftwareContentToolStripMenuItem_Click.
    ''' </summary>
    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        Try
            Dim p As New System.Diagnostics.ProcessStartInfo
            With p
                .FileName = System.IO.Path.Combine(Application.StartupPath, "msgemlhelp.pdf")
                .UseShellExecute = True
            End With
            Dim helpProcess As New System.Diagnostics.Process
            helpProcess.StartInfo = p
            helpProcess.Start()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
