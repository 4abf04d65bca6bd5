' Windows Forms has one display here: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Reaches Form1 as the program does, and makes the folders and .msg files that the tests convert.
Friend Module Program

    Private Const Members As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ' My.Forms' Form1, which My.Application makes the main form, shown.
    Public Function ShownForm1() As VBMSGtoEML.Form1
        Dim form As VBMSGtoEML.Form1 = Global.VBMSGtoEML.My.MyProject.Forms.Form1
        form.Show()
        Return form
    End Function

    ' A control or field of Form1 by its name.
    Public Function Member(ByVal form As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = form.GetType().GetProperty(name, Members)
        Return If(p IsNot Nothing, p.GetValue(form), form.GetType().GetField(name, Members).GetValue(form))
    End Function

    Public Sub SetField(ByVal form As Object, ByVal name As String, ByVal value As Object)
        form.GetType().GetField(name, Members).SetValue(form, value)
    End Sub

    ' Runs a private method of Form1 on this thread, as its handlers do.
    Public Sub Run(ByVal form As Object, ByVal name As String, ByVal ParamArray args As Object())
        form.GetType().GetMethod(name, Members).Invoke(form, args)
    End Sub

    Public Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    End Function

    ' An Outlook message whose subject is the file's name.
    Public Sub WriteMsg(ByVal file As String)
        Using email As New MsgKit.Email(New MsgKit.Sender("alice@example.com", "Alice"), Path.GetFileNameWithoutExtension(file))
            email.Recipients.AddTo("bob@example.com", "Bob")
            email.Recipients.AddCc("carol@example.com", "Carol")
            email.BodyText = "Plain body"
            email.BodyHtml = "<p>HTML body</p>"
            email.SentOn = New DateTime(2026, 12, 1, 9, 30, 0, DateTimeKind.Utc)
            email.Attachments.Add(New MemoryStream(Text.Encoding.ASCII.GetBytes("attached")), "note.txt")
            email.Save(file)
        End Using
    End Sub

End Module
