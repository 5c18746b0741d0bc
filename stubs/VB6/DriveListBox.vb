' Stand-in for the VB6 compatibility DriveListBox: this machine's mounted file systems (/proc/mounts) as drives C:, D:, ..., C: being the root /.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class DriveListBox
        Inherits System.Windows.Forms.ComboBox

        Public Sub New()
            DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Dim MountPoints_List As List(Of String) = Drives.MountPoints_List()
            For i As Integer = 0 To MountPoints_List.Count - 1
                Items.Add(Chr(Asc("C") + i) & ": [" & MountPoints_List(i) & "]")
            Next i
            SelectedIndex = 0
        End Sub

        ''' <summary>
        ''' The chosen drive as listed ("D: [/work]"); setting it takes the letter of "D:" or "d: [...]".
        ''' </summary>
        Public Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal value As String)
                SelectedIndex = Asc(UCase(Microsoft.VisualBasic.Left(value, 1))) - Asc("C")
            End Set
        End Property
    End Class

    Friend Module Drives
        ''' <summary>
        ''' The mount points of /proc/mounts, the root first: item 0 is drive C:, item 1 is D: and so on to Z:.
        ''' </summary>
        Friend Function MountPoints_List() As List(Of String)
            MountPoints_List = New List(Of String)
            MountPoints_List.Add("/")
            For Each Line_String As String In File.ReadAllLines("/proc/mounts")
                ' /proc/mounts writes a space inside a name as \040.
                Dim MountPoint_String As String = Line_String.Split(" "c)(1).Replace("\040", " ")
                If Not MountPoints_List.Contains(MountPoint_String) And MountPoints_List.Count < 24 Then MountPoints_List.Add(MountPoint_String)
            Next
        End Function

        ''' <summary>
        ''' The path of this machine for a drive path: "C:\a\b" is /a/b, "D:\a" is a under D's mount point.
        ''' A path of this machine ("/a/b") stays as it is.
        ''' </summary>
        Friend Function LocalPath_String(ByVal Path_String As String) As String
            If Left(Path_String, 1) = "/" Then Return Path_String
            Return System.IO.Path.Combine(MountPoints_List()(Asc(UCase(Left(Path_String, 1))) - Asc("C")), Mid(Path_String, 3).Replace("\", "/").TrimStart("/"c))
        End Function
    End Module
End Namespace
