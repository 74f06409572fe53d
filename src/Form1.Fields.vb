' Holds Form1's shared field state, a database path built from the executable's folder, and the
' designer constructor and Dispose override.
Imports System.IO

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    Dim al As New ArrayList
    Dim am As New ArrayList
    Dim a0 As New ArrayList
    Dim a1 As New ArrayList
    Dim a2 As New ArrayList
    Dim a3 As New ArrayList
    Dim aChkMainDish As New ArrayList
    Dim aChkDesert As New ArrayList
    Dim aChkFruit As New ArrayList
    Dim aChkDrink As New ArrayList
    Dim aAllList As New ArrayList
    Dim aAllListWeek As New ArrayList
    Dim AppPath As New System.Text.StringBuilder
    ''' <summary>
    ''' The format's empty second argument leaves a trailing backslash, so a folder of C:\App gives
    ''' "C:\App\".
    ''' </summary>
    Dim DBNameP As String = AppPath.Append(String.Format("{0}\{1}", Path.GetDirectoryName(Application.ExecutablePath), "")).ToString()
    ''' <summary>
    ''' Relies on that trailing backslash to form the full database file path.
    ''' </summary>
    Dim DBNameA As String = (DBNameP & "food_recipe.mdb")
    Dim ContactTechSupport As String = ("มีปัญหาทางเทคนิคติดต่อ โทร: (012) 34-5678-9 ต่อ 100")
    Dim ThisModule As String = "SQLite3"

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not from finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


#End Region

End Class
