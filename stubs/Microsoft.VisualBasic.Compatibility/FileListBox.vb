' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.FileListBox (the VB6 compatibility library
' can't be had here): a ListBox of the names of the files in Path that match Pattern.
Imports System.IO
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
    Public Class FileListBox
        Inherits ListBox

        Private ThePath As String = ""
        Private ThePattern As String = "*.*"

        Public Property Path() As String
            Get
                Return ThePath
            End Get
            Set(ByVal Value As String)
                ThePath = Value
                ReadFolder()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return ThePattern
            End Get
            Set(ByVal Value As String)
                ThePattern = Value
                ReadFolder()
            End Set
        End Property

        ''' <summary>The name of the selected file, without its folder; "" when none is selected.</summary>
        Public ReadOnly Property FileName() As String
            Get
                If SelectedIndex < 0 Then Return ""
                Return CStr(Items(SelectedIndex))
            End Get
        End Property

        Private Sub ReadFolder()
            Items.Clear()
            If ThePath <> "" Then
                Dim Names As New List(Of String)
                ' The callers write Windows paths; the folder is read with this system's separator.
                For Each Datei As String In Directory.GetFiles(ThePath.Replace("\"c, IO.Path.DirectorySeparatorChar), ThePattern)
                    Names.Add(IO.Path.GetFileName(Datei))
                Next
                Names.Sort(StringComparer.OrdinalIgnoreCase)
                Items.AddRange(Names.ToArray())
            End If
        End Sub
    End Class
End Namespace
