Imports System.Reflection
Imports food_management

Public Class HelpAndExitTests
    <Fact>
    Public Sub HelpItemsOpenTheirFilesBesideTheExecutable()
        Dim form As Form1 = Ui.Open()
        ' The program's folder, as DBNameP holds it, and no viewer, so nothing opens during the test.
        Dim field = GetType(Form1).GetField("DBNameP", BindingFlags.Instance Or BindingFlags.NonPublic)
        field.SetValue(form, AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "\")
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", "")
        Dim opened As New List(Of String)
        For Each item As MenuItem In {form.mnuHowtoUseShort, form.mnuFoodPrebManual}
            Try
                item.PerformClick()
            Catch ex As ComponentModel.Win32Exception
            End Try
            opened.Add(CStr(GetType(Form1).GetField("FileName", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)))
        Next
        Environment.SetEnvironmentVariable("PATH", path)
        Assert.Equal({"school_lunch_management_system.chm", "schoollunchmanagementsuggest.chm"}, opened.Select(Function(f) IO.Path.GetFileName(f)))
        Assert.All(opened, Sub(f) Assert.True(IO.File.Exists(f), f))
        form.Close()
    End Sub

    <Fact>
    Public Sub ExitButtonAndMenuCloseTheWindow()
        For Each leave As Action(Of Form1) In {Sub(f As Form1) f.btnExit.PerformClick(), Sub(f As Form1) f.mnuExit.PerformClick()}
            Dim form As Form1 = Ui.Open()
            Ui.Tab(form, 0)
            leave(form)
            Application.DoEvents()
            Assert.False(form.Visible)
        Next
    End Sub
End Class
