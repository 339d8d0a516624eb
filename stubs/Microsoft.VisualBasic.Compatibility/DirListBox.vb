' Stand-in for the VB6 compatibility DirListBox: the folders above Path and its subfolders.
' A Windows drive name such as "C:\" stands for the root "/", since this machine has no drive letters.
Public Class DirListBox
    Inherits ListBox

    Public Event Change As EventHandler

    Private m_strPath As String
    Private ReadOnly m_lstPaths As New List(Of String)

    Public Sub New()
        msub_fillList(IO.Directory.GetCurrentDirectory())
    End Sub

    ' The folder shown. Setting another folder lists it and raises Change; a missing one throws.
    Public Property Path() As String
        Get
            Return m_strPath
        End Get
        Set(ByVal value As String)
            Dim objDir As New IO.DirectoryInfo(If(value Like "[A-Za-z]:\", "/", value))
            If Not objDir.Exists Then Throw New IO.DirectoryNotFoundException(value)
            If objDir.FullName.TrimEnd("/"c) = m_strPath.TrimEnd("/"c) Then Return
            msub_fillList(objDir.FullName)
            RaiseEvent Change(Me, EventArgs.Empty)
        End Set
    End Property

    Private Sub msub_fillList(ByVal strPath As String)
        Dim objDir As New IO.DirectoryInfo(strPath)
        Dim lstAbove As New List(Of IO.DirectoryInfo)
        Dim intDepth As Integer

        m_strPath = objDir.FullName
        m_lstPaths.Clear()
        Me.Items.Clear()
        Do While objDir IsNot Nothing
            lstAbove.Insert(0, objDir)
            objDir = objDir.Parent
        Loop
        For Each objDir In lstAbove
            msub_addItem(objDir, intDepth)
            intDepth += 1
        Next
        Dim objSubDirs() As IO.DirectoryInfo = lstAbove(lstAbove.Count - 1).GetDirectories()
        Array.Sort(objSubDirs, Function(a, b) String.CompareOrdinal(a.Name, b.Name))
        For Each objDir In objSubDirs
            msub_addItem(objDir, intDepth)
        Next
        Me.SelectedIndex = lstAbove.Count - 1
    End Sub

    Private Sub msub_addItem(ByVal objDir As IO.DirectoryInfo, ByVal intDepth As Integer)
        m_lstPaths.Add(objDir.FullName)
        Me.Items.Add(New String(" "c, intDepth * 2) & objDir.Name)
    End Sub

    Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
        MyBase.OnDoubleClick(e)
        If Me.SelectedIndex >= 0 Then Me.Path = m_lstPaths(Me.SelectedIndex)
    End Sub
End Class
