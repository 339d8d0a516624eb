' Stand-in for the VB6 compatibility DriveListBox: a drop-down list of this machine's drives.
' A Windows drive name such as "C:\" stands for the root "/", since this machine has no drive letters.
Public Class DriveListBox
    Inherits ComboBox

    Public Sub New()
        Me.DropDownStyle = ComboBoxStyle.DropDownList
        For Each objDrive As IO.DriveInfo In IO.DriveInfo.GetDrives()
            Me.Items.Add(objDrive.RootDirectory.FullName)
        Next
        Me.Drive = IO.Directory.GetCurrentDirectory()
    End Sub

    ' The root of the selected drive. Setting it selects the drive that holds the given path.
    Public Property Drive() As String
        Get
            Return CStr(Me.SelectedItem)
        End Get
        Set(ByVal value As String)
            Dim strPath As String = IO.Path.GetFullPath(If(value Like "[A-Za-z]:\", "/", value))
            Dim intBest As Integer = -1
            For i As Integer = 0 To Me.Items.Count - 1
                Dim strRoot As String = CStr(Me.Items(i))
                If strPath.StartsWith(strRoot.TrimEnd("/"c) & "/") OrElse strPath = strRoot Then
                    If intBest < 0 OrElse strRoot.Length > CStr(Me.Items(intBest)).Length Then intBest = i
                End If
            Next
            Me.SelectedIndex = intBest
        End Set
    End Property
End Class
