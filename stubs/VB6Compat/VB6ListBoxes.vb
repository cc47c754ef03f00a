' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.DriveListBox and DirListBox (the VB6
' compatibility library is not to be had here), with what frmRestoreToSQLServer uses: Drive, Path
' and SelectedIndexChanged. It lists this machine's drives (on Linux the root) and folders.
Namespace VB6
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            If System.IO.Path.DirectorySeparatorChar = "\"c Then
                Items.AddRange(Directory.GetLogicalDrives())
            Else
                Items.Add("/")
            End If
            Drive = System.IO.Path.GetPathRoot(Environment.CurrentDirectory)
        End Sub

        ' The selected drive, e.g. "C:\" or "/".
        Public Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal value As String)
                Dim i As Integer = Items.IndexOf(System.IO.Path.GetPathRoot(value))
                If i < 0 Then i = 0
                If Items.Count > 0 Then SelectedIndex = i
            End Set
        End Property
    End Class

    ' Lists the folders from the drive down to the current one (Path), then the current folder's
    ' sub-folders, indented as VB6 shows them. Double-clicking a folder makes it the Path; setting
    ' Path selects the current folder, which raises SelectedIndexChanged.
    Public Class DirListBox
        Inherits ListBox

        Private CurPath As String = ""
        Private FullPaths As New List(Of String)

        Public Sub New()
            Path = Environment.CurrentDirectory
        End Sub

        Public Property Path() As String
            Get
                Return CurPath
            End Get
            Set(ByVal value As String)
                Dim Dir As New DirectoryInfo(value)
                Dim Chain As New List(Of DirectoryInfo)
                Do While Dir IsNot Nothing
                    Chain.Insert(0, Dir)
                    Dir = Dir.Parent
                Loop
                CurPath = Chain(Chain.Count - 1).FullName
                FullPaths.Clear()
                BeginUpdate()
                Items.Clear()
                For i As Integer = 0 To Chain.Count - 1
                    FullPaths.Add(Chain(i).FullName)
                    Items.Add(New String(" "c, i * 2) & IIf(i = 0, Chain(i).FullName, Chain(i).Name))
                Next
                Dim Subs() As String = Directory.GetDirectories(CurPath)
                Array.Sort(Subs, StringComparer.OrdinalIgnoreCase)
                For Each SubDir As String In Subs
                    FullPaths.Add(SubDir)
                    Items.Add(New String(" "c, Chain.Count * 2) & System.IO.Path.GetFileName(SubDir))
                Next
                EndUpdate()
                SelectedIndex = Chain.Count - 1
            End Set
        End Property

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            If SelectedIndex >= 0 Then Path = FullPaths(SelectedIndex)
            MyBase.OnDoubleClick(e)
        End Sub
    End Class
End Namespace
