Imports System.Reflection

Public Class MainTests
    <Fact>
    Public Sub FirstStartWritesConfigWithFourEmptySections()
        ' Deleting Config.ini first makes the form start without a configuration.
        Dim form = OpenMain(freshConfig:=True)
        form.CloseFile()
        ' Four section headers, each followed by an empty value line, plus a final empty line give
        ' nine entries.
        Assert.Equal({"[Server]", "", "[Database]", "", "[Username]", "", "[Password]", "", ""}, IO.File.ReadAllLines(ConfigFile))
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub SavingConnectionWritesEncodedValuesThatReadBack()
        Dim form = OpenMain()
        form.mainTab.SelectedTab = form.tabServer
        form.txtServer.Text = "LocalHost"
        form.txtDatabase.Text = "Account"
        form.txtUsename.Text = "Sa"
        form.txtPassword.Text = "PwD"
        Click(form.btnSaveServerInfo)
        ' The form is closed before the file is read, so the saved values are on disk.
        CloseMain(form)
        Assert.Equal({"[Server]", "MPDBMIPTU", "[Database]", "BDDPVOU", "[Username]", "4B", "[Password]", "1X%", ""}, IO.File.ReadAllLines(ConfigFile))

        ' A new default instance is created after the close, so it reads the saved file again.
        form = OpenMain()
        ' Server and database are expected back in upper case, while user name and password keep
        ' their case.
        Assert.Equal({"LOCALHOST", "ACCOUNT", "Sa", "PwD"}, {form.txtServer.Text, form.txtDatabase.Text, form.txtUsename.Text, form.txtPassword.Text})
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub CoinBoxTakesOnlyDigitsAndBackspace()
        Dim form = OpenMain()
        ' OnKeyPress is invoked directly so the box's KeyPress handlers run without real
        ' keystrokes; Handled set to True means the key is refused.
        Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' '/' and ':' sit on either side of '0' to '9' in the character table, and ChrW(8) is
        ' backspace.
        For Each pair In {("0"c, False), ("9"c, False), (ChrW(8), False), ("/"c, True), (":"c, True), ("a"c, True), ("-"c, True)}
            Dim e As New KeyPressEventArgs(pair.Item1)
            onKeyPress.Invoke(form.txtPoint, {e})
            Assert.Equal(pair.Item2, e.Handled)
        Next
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub ResetReturnsToLookupMode()
        Dim form = OpenMain()
        ' Each control starts in the opposite state, so the reset must change all four.
        form.txtAccount.Enabled = False
        form.btnKiemTra.Enabled = False
        form.txtPoint.Enabled = True
        form.btnNap.Enabled = True
        Click(form.Button1)
        Assert.Equal({True, True, False, False}, {form.txtAccount.Enabled, form.btnKiemTra.Enabled, form.txtPoint.Enabled, form.btnNap.Enabled})
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub AttendanceFileIsReleasedAfterBadDate()
        Dim file = IO.Path.Combine(Application.StartupPath, "Attlog.dat")
        IO.File.WriteAllText(file, "1" & vbTab & "2024.03.05" & vbTab & "08:15:30" & vbTab & "'00123" & vbCrLf)
        Assert.Throws(Of FormatException)(Function() XuLy.CreateTableFromFile(file))
        ' Opening with FileShare.None succeeds only if the failed read left no handle open on the
        ' file.
        IO.File.Open(file, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
        IO.File.Delete(file)
    End Sub
End Class
