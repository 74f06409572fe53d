Imports System
Imports System.Data.OleDb
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for clipboard, drag-and-drop and the common
    ''' dialogs. Without this attribute those calls fail at run time.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' My.Forms.Form1 creates the default instance on first access. Run shows it and handles
        ' messages until that form closes, and then Main returns and the program ends.
        Application.Run(My.Forms.Form1)
    End Sub
    Public Shared Sub Send(ByVal keys As String)
        SendKeys.Send(keys)

    End Sub
#End Region

End Class
