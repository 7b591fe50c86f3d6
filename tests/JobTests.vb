' One test for each job, through the forms as the program joins them: Main as My.Forms creates it
' for the application, Form1 as Main's menu shows it. Events are raised through the controls.
Public Class JobTests
    Private Const Lookup = "http://info.babylon.com/cgi-bin/info.cgi?word={0}&layout=combo.html&lang=5&ot=1&n="

    Private Shared Function StartMain() As Main
        Dim main = RTranslator.My.MyProject.Forms.Main
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Private Shared Function OpenForm1() As Form1
        StartMain().OpenToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Return RTranslator.My.MyProject.Forms.Form1
    End Function

    <Fact>
    Public Sub StartLeavesOnlyTheTrayIcon()
        Dim main = StartMain()
        Assert.True(main.NotifyIcon1.Visible)
        Assert.Equal("RTranslator", main.NotifyIcon1.Text)
        Dim items = main.NotifyIcon1.ContextMenuStrip.Items
        Assert.Equal({"Open RTranslator", "Quit"}, {items(0).Text, items(1).Text})
    End Sub

    <Fact>
    Public Sub OpenShowsTheLookupWindowWithOkSelected()
        Dim form = OpenForm1()
        Assert.True(form.Visible)
        Assert.Same(form.btnOk, form.ActiveControl)
    End Sub

    <Fact>
    Public Sub OkLooksUpTheEscapedWord()
        Dim form = OpenForm1()
        form.txt.Text = "a b&c"
        form.btnOk.PerformClick()
        Assert.Equal(String.Format(Lookup, "a%20b%26c"), form.web.Url.AbsoluteUri)
    End Sub

    <Fact>
    Public Sub DoubleClickPastesThenLooksUp()
        Dim form = OpenForm1()
        form.txt.Clear()
        Clipboard.SetText("water")
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.txt, {EventArgs.Empty})
        Assert.Equal("water", form.txt.Text)
        Assert.Equal(String.Format(Lookup, "water"), form.web.Url.AbsoluteUri)
    End Sub

    <Fact>
    Public Sub QuitClosesMain()
        Dim main = StartMain(), iconRemoved = False
        AddHandler main.NotifyIcon1.Disposed, Sub() iconRemoved = True
        main.QuitToolStripMenuItem.PerformClick()
        Assert.True(main.IsDisposed)
        ' Left to its finalizer, the icon would reach X after the program had shut X down.
        Assert.True(iconRemoved)
    End Sub
End Class
