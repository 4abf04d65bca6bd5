''' <summary>
''' Drives the main window as a user would. It builds the main form through My.Application, clicks
''' each control that picks a folder or closes the program, and opens the About box, while Dialogs
''' answers and records the modal windows. A last check reads the help file next to the executable.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartMakesForm1TheMainWindowWithItsMenuToolbarAndFields()
        ' OnCreateMainForm must set MainForm to the default Form1 instance from My.Forms, not to a
        ' new Form1.
        Dim app As Object = Global.VBMSGtoEML.My.MyProject.Application
        Run(app, "OnCreateMainForm")
        Using form As Form = Member(app, "MainForm")
            Assert.Same(Global.VBMSGtoEML.My.MyProject.Forms.Form1, form)
            form.Show()
            Assert.Equal("BriviRia MSG to EML Converter: Demo Version 1.0", form.Text)
            Assert.NotNull(form.Icon)
            Assert.Equal({"&File", "&Help"}, form.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
            Dim toolbar As ToolStrip = Member(form, "ToolStrip1")
            Assert.NotNull(toolbar.BackgroundImage)
            Assert.All(toolbar.Items.OfType(Of ToolStripButton)(), Sub(b) Assert.NotNull(b.Image))
            Assert.True(DirectCast(Member(form, "source_text"), TextBox).Visible)
        End Using
    End Sub

    <Theory>
    <InlineData("Button1", "source")>
    <InlineData("source", "source")>
    <InlineData("SelectSourceFolderToolStripMenuItem", "source")>
    <InlineData("Button2", "saving")>
    <InlineData("destination", "saving")>
    <InlineData("SelectSaveFolderToolStripMenuItem", "saving")>
    Public Sub EachWayToChooseAFolderFillsItsField(ByVal control As String, ByVal field As String)
        Dim folder As String = NewFolder()
        ' Folder names the node Dialogs selects in the folder tree before clicking OK. Both the
        ' text box and the private path field must then hold it.
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("OK") With {.Folder = folder}
            Member(form, control).PerformClick()
            Assert.Equal(folder, Member(form, field & "_text").Text)
            Assert.Equal(folder, Member(form, field & "_path"))
        End Using
    End Sub

    <Theory>
    <InlineData("Exit_software")>
    <InlineData("BCancel")>
    <InlineData("ExitToolStripMenuItem")>
    <InlineData(Nothing)>
    Public Sub EachWayToCloseAsksFirst(ByVal control As String)
        ' The first prompt is answered No, which leaves the form open. Later prompts are answered
        ' Yes, after which the form is disposed.
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("No", "Yes")
            ' Nothing stands for the window's close box.
            Dim close As Action = Sub() If control Is Nothing Then form.Close() Else Member(form, control).PerformClick()
            close()
            Assert.False(form.IsDisposed)
            close()
            Assert.True(form.IsDisposed)
            Assert.Equal(Enumerable.Repeat("Are you sure, You want to close this software?", 2), d.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutDialogOverTheMainWindow()
        Using form As VBMSGtoEML.Form1 = ShownForm1(), d As New Dialogs("OK")
            form.AboutToolStripMenuItem.PerformClick()
            ' AboutBox1 must be shown modally and owned by the form. Its caption comes from its
            ' Load handler.
            Dim about As VBMSGtoEML.AboutBox1 = Assert.IsType(Of VBMSGtoEML.AboutBox1)(d.Seen.Single())
            Assert.Same(form, about.Owner)
            Assert.Equal("About BriviRia MSG to EML Converter", d.Texts.Single())
            Assert.Equal("Version 1.0.0.0", about.LabelVersion.Text)
            Assert.NotNull(about.LogoPictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub TheHelpPdfLiesBesideTheExecutable()
        ' CodeBase is a URI, and LocalPath turns it into a file path. The file must begin with the
        ' PDF header.
        Dim exe As String = New Uri(GetType(VBMSGtoEML.Form1).Assembly.CodeBase).LocalPath
        Assert.StartsWith("%PDF-", File.ReadAllText(Path.Combine(Path.GetDirectoryName(exe), "msgemlhelp.pdf")))
    End Sub

End Class
