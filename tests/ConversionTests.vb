''' <summary>
''' Checks the folder conversion end to end. Each test fills a fresh source folder with .msg files
''' and points Form1's private source and saving path fields at it and at a fresh target. Most tests
''' then run the conversion routine directly on the test thread, and afterwards read the written
''' .eml files back with MimeKit. The Dialogs helper answers every modal box with OK and records its
''' text, so the tests can assert on the notices shown.
''' </summary>
Public Class ConversionTests

    <Fact>
    Public Sub ConvertWritesFiveEmlFilesWithTheirMessages()
        Dim source As String = NewFolder(), target As String = NewFolder()
        ' There are seven messages but only five expected outputs, so the count assertion below
        ' shows the conversion stops after five files.
        For i As Integer = 1 To 7
            WriteMsg(Path.Combine(source, "mail" & i & ".msg"))
        Next
        ' This is a non-.msg file in the folder. Every output below is loaded and checked as a
        ' message, so it must yield no .eml.
        File.WriteAllText(Path.Combine(source, "notes.txt"), "not a message")
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("OK")
            SetField(form, "source_path", source)
            SetField(form, "saving_path", target)
            Run(form, "ThreadTask")
            ' The first dialog is the notice whose text begins with the demo warning, and the
            ' completion message follows it.
            Assert.StartsWith("This is Demo version!", d.Texts(0))
            Assert.Equal("Conversion process completed", d.Texts(1))
            Assert.Equal("Conversion Completed" & vbCrLf & "All Converted emails are located on" & vbCrLf & target, form.logs.Text)
        End Using
        Dim emls As String() = Directory.GetFiles(target)
        Assert.Equal(5, emls.Length)
        For Each eml As String In emls
            Dim m As MimeKit.MimeMessage = MimeKit.MimeMessage.Load(eml)
            ' WriteMsg sets each message's subject to its file name, so this ties each .eml back
            ' to its .msg and shows that the base name is kept.
            Assert.Equal(Path.GetFileNameWithoutExtension(eml), m.Subject)
            Assert.Equal(".eml", Path.GetExtension(eml))
            Assert.Equal("alice@example.com", m.From.Mailboxes.Single().Address)
            Assert.Equal("bob@example.com", m.To.Mailboxes.Single().Address)
            Assert.Equal("carol@example.com", m.Cc.Mailboxes.Single().Address)
            Assert.Equal(New DateTimeOffset(2026, 12, 1, 9, 30, 0, TimeSpan.Zero), m.Date)
            Assert.Equal("Plain body", m.TextBody.Trim())
            Assert.Contains("<p>HTML body</p>", m.HtmlBody)
            ' The single attachment is decoded from its transfer encoding before it is compared
            ' with the bytes WriteMsg wrote.
            Dim attachment As MimeKit.MimePart = m.Attachments.Single()
            Assert.Equal("note.txt", attachment.FileName)
            Using content As New MemoryStream()
                attachment.Content.DecodeTo(content)
                Assert.Equal("attached", Text.Encoding.ASCII.GetString(content.ToArray()))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub SubFoldersAreMirroredWithFiveFilesEach()
        Dim source As String = NewFolder(), target As String = NewFolder()
        ' Maps each relative folder to its message count. With CheckBox1 set, the tree is
        ' mirrored, and Math.Min below applies the cap per folder: 6 and 6 give 5 and 5, 1 gives
        ' 1, and the empty c folder must still exist in the target with 0 files.
        Dim counts As New Dictionary(Of String, Integer) From {{"", 6}, {"a", 6}, {Path.Combine("a", "b"), 1}, {"c", 0}}
        For Each folder As KeyValuePair(Of String, Integer) In counts
            Directory.CreateDirectory(Path.Combine(source, folder.Key))
            For i As Integer = 1 To folder.Value
                WriteMsg(Path.Combine(source, folder.Key, "mail" & i & ".msg"))
            Next
        Next
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("OK")
            SetField(form, "source_path", source)
            SetField(form, "saving_path", target)
            form.CheckBox1.Checked = True
            Run(form, "ThreadTask")
        End Using
        For Each folder As KeyValuePair(Of String, Integer) In counts
            Assert.Equal(Math.Min(folder.Value, 5), Directory.GetFiles(Path.Combine(target, folder.Key), "*.eml").Length)
        Next
    End Sub

    <Fact>
    Public Sub FilesAndFoldersThatFailAreListedAndTheRestConverts()
        Dim source As String = NewFolder(), target As String = NewFolder()
        For Each folder As String In {"", "a", "b"}
            Directory.CreateDirectory(Path.Combine(source, folder))
            WriteMsg(Path.Combine(source, folder, "mail.msg"))
            WriteMsg(Path.Combine(source, folder, "other.msg"))
        Next
        ' This file cannot be read as a message. It must show up in the log while mail.msg and
        ' other.msg beside it still convert.
        File.WriteAllText(Path.Combine(source, "bad.msg"), "not an Outlook message")
        ' A file where folder a's output folder belongs: that folder can't be made.
        File.WriteAllText(Path.Combine(target, "a"), "")
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("OK")
            SetField(form, "source_path", source)
            SetField(form, "saving_path", target)
            form.CheckBox1.Checked = True
            Run(form, "ThreadTask")
            ' The first three lines are the completion text, then the heading, then one line per
            ' failure starting with its path and a colon. Folder a fails as a whole, so its two
            ' messages get no lines of their own, which makes six lines in all.
            Dim lines As String() = form.logs.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal("Not converted:", lines(3))
            Assert.StartsWith(source & "\\bad.msg: ", lines(4))
            Assert.StartsWith(Path.Combine(source, "a") & ": ", lines(5))
            Assert.Equal(6, lines.Length)
        End Using
        ' Only the two good root messages convert; bad.msg adds no file.
        Assert.Equal(2, Directory.GetFiles(target, "*.eml").Length)
        Assert.Equal(2, Directory.GetFiles(Path.Combine(target, "b"), "*.eml").Length)
    End Sub

    <Fact>
    Public Sub AConversionStartedByAClickUpdatesTheWindowOnItsOwnThread()
        Dim source As String = NewFolder(), target As String = NewFolder()
        WriteMsg(Path.Combine(source, "mail.msg"))
        Dim threads As New List(Of Integer)
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("OK")
            SetField(form, "source_path", source)
            SetField(form, "saving_path", target)
            ' Records the thread that raises each change of the log box.
            AddHandler form.logs.TextChanged, Sub() threads.Add(Threading.Thread.CurrentThread.ManagedThreadId)
            form.convert.PerformClick()
            ' trd holds the worker thread started by the click. Pumping messages while it runs
            ' lets the Dialogs timer answer the boxes and lets calls sent to the window run.
            Dim worker As Threading.Thread = CType(Member(form, "trd"), Threading.Thread)
            While worker.IsAlive
                Application.DoEvents()
            End While
            Assert.Equal(2, d.Texts.Count)
        End Using
        ' Exactly two log changes are expected, each raised on the thread that owns the window
        ' rather than on the worker.
        Assert.Equal(2, threads.Count)
        Assert.All(threads, Sub(id) Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, id))
    End Sub

    <Fact>
    Public Sub ConvertWithoutAFolderWarnsAndConvertsNothing()
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("OK")
            ' With neither path set, only the source warning appears. Once the source is set, only
            ' the saving warning follows, so each check ends the call before any further dialog.
            Run(form, "ThreadTask")
            SetField(form, "source_path", NewFolder())
            Run(form, "ThreadTask")
            Assert.Equal({"Please Select MSG Folder", "Please Select saving Folder"}, d.Texts)
        End Using
    End Sub

End Class
