' Stand-in for the VB6 compatibility FileListBox: the names of the files in a folder of this machine that match Pattern.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class FileListBox
        Inherits System.Windows.Forms.ListBox

        Private Path_String As String = ""

        ''' <summary>
        ''' The file name pattern ("*.txt") the list shows; it applies when Path is set.
        ''' </summary>
        Public Property Pattern As String = "*.*"

        ''' <summary>
        ''' The folder whose files are listed: set as a drive path ("C:\a"), read as this machine's path ("/a").
        ''' </summary>
        Public Property Path() As String
            Get
                Return Path_String
            End Get
            Set(ByVal value As String)
                Dim Files_Array() As String = Directory.GetFiles(Drives.LocalPath_String(value), Pattern)
                Path_String = Drives.LocalPath_String(value)
                For i As Integer = 0 To Files_Array.Length - 1
                    Files_Array(i) = System.IO.Path.GetFileName(Files_Array(i))
                Next i
                Array.Sort(Files_Array, StringComparer.OrdinalIgnoreCase)
                Items.Clear()
                Items.AddRange(Files_Array)
            End Set
        End Property
    End Class
End Namespace
