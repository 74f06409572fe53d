' Stand-in for System.Diagnostics.Process, which the help menu uses to open its .chm files.
' Mono's Process.Start of a document fails on Linux with "Access denied": its shell execute finds
' xdg-open after the document itself cannot run, but returns the first failure without running it.
' This hands the file to the desktop's opener, xdg-open, through Microsoft.VisualBasic's Shell.
Namespace Global.System.Diagnostics

    Public Class Process
        Public Shared Function Start(ByVal fileName As String) As Process
            Shell("xdg-open """ & fileName & """", AppWinStyle.NormalFocus)
            Return Nothing
        End Function
    End Class

End Namespace
