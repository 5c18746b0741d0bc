' Stand-in for the VB6 compatibility DirListBox: the folders from the drive's root down to Path, then Path's subfolders; a double click opens one.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class DirListBox
        Inherits System.Windows.Forms.ListBox

        Public Event Change As EventHandler

        Private Path_String As String = ""
        ' The drive path ("C:\a\b") of each item, in item order.
        Private ItemPaths_List As New List(Of String)

        ''' <summary>
        ''' The open folder as a drive path ("C:\", "C:\home\user", "D:\a"); setting it lists that folder and raises Change.
        ''' </summary>
        Public Property Path() As String
            Get
                Return Path_String
            End Get
            Set(ByVal value As String)
                Dim Folders_Array() As String = Directory.GetDirectories(Drives.LocalPath_String(value))
                Array.Sort(Folders_Array, StringComparer.OrdinalIgnoreCase)
                Dim Names_Array() As String = Mid(value, 3).Split(New Char() {"\"c}, StringSplitOptions.RemoveEmptyEntries)
                Path_String = UCase(Microsoft.VisualBasic.Left(value, 2)) & "\"
                Items.Clear()
                ItemPaths_List.Clear()
                Items.Add(Path_String)
                ItemPaths_List.Add(Path_String)
                For i As Integer = 0 To Names_Array.Length - 1
                    Path_String = Path_String.TrimEnd("\"c) & "\" & Names_Array(i)
                    Items.Add(Space(2 * (i + 1)) & Names_Array(i))
                    ItemPaths_List.Add(Path_String)
                Next i
                For Each Folder_String As String In Folders_Array
                    Items.Add(Space(2 * (Names_Array.Length + 1)) & System.IO.Path.GetFileName(Folder_String))
                    ItemPaths_List.Add(Path_String.TrimEnd("\"c) & "\" & System.IO.Path.GetFileName(Folder_String))
                Next
                ' The open folder is the highlighted item.
                SelectedIndex = Names_Array.Length
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub DirListBox_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DoubleClick
            Path = ItemPaths_List(SelectedIndex)
        End Sub
    End Class
End Namespace
