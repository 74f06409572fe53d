Imports System.Reflection
Imports food_management

''' <summary>
''' Checks the two help menu items and the two ways of closing the main window. The help test points
''' DBNameP at the test folder and puts a recording xdg-open script first on PATH, so each file the
''' form opens is written down instead of shown. It then waits for one recorded line per click. The
''' exit test runs once for the button and once for the menu item, each on a fresh form.
''' </summary>
Public Class HelpAndExitTests
    <Fact>
    Public Sub HelpItemsOpenTheirFilesBesideTheExecutable()
        Dim form As Form1 = Ui.Open()
        ' The program's folder, as DBNameP holds it.
        Dim field = GetType(Form1).GetField("DBNameP", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' Any trailing slash is trimmed before the backslash is added, so the folder ends in
        ' exactly one separator.
        field.SetValue(form, AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "\")
        ' An xdg-open first on PATH that writes down the file it is given, so no viewer opens.
        Dim bin As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim opened As String = IO.Path.Combine(bin, "opened")
        IO.Directory.CreateDirectory(bin)
        ' The script appends its first argument to the opened file, one line per call.
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> " & opened & vbLf)
        ' Shell waits for chmod to finish, so the script is executable before the first click.
        Shell("chmod +x " & IO.Path.Combine(bin, "xdg-open"), AppWinStyle.Hide, True)
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' With bin first on PATH, this script is found before any other xdg-open.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Dim items As MenuItem() = {form.mnuHowtoUseShort, form.mnuFoodPrebManual}
        For i As Integer = 1 To items.Length
            items(i - 1).PerformClick()
            Dim waited As Integer = 0
            ' Polls up to 100 times at 100 ms, about ten seconds, until the i-th path is recorded,
            ' because the file may be opened after the click returns.
            While (Not IO.File.Exists(opened) OrElse IO.File.ReadAllLines(opened).Length < i) AndAlso waited < 100
                Threading.Thread.Sleep(100)
                waited += 1
            End While
        Next
        ' PATH is restored before the asserts, so a failing assert does not leave the script on
        ' it.
        Environment.SetEnvironmentVariable("PATH", path)
        Application.DoEvents()
        Assert.True(form.Visible)
        Dim files As String() = IO.File.ReadAllLines(opened)
        Assert.Equal({"school_lunch_management_system.chm", "schoollunchmanagementsuggest.chm"}, files.Select(Function(f) IO.Path.GetFileName(f)))
        ' Each recorded path must name a file that exists.
        Assert.All(files, Sub(f) Assert.True(IO.File.Exists(f), f))
        form.Close()
    End Sub

    <Fact>
    Public Sub ExitButtonAndMenuCloseTheWindow()
        For Each leave As Action(Of Form1) In {Sub(f As Form1) f.btnExit.PerformClick(), Sub(f As Form1) f.mnuExit.PerformClick()}
            Dim form As Form1 = Ui.Open()
            Ui.Tab(form, 0)
            leave(form)
            ' DoEvents lets the close be processed before Visible is checked.
            Application.DoEvents()
            Assert.False(form.Visible)
        Next
    End Sub
End Class
