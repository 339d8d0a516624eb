' Lists the top-level files of a chosen folder as checked entries and stamps one chosen date and
' time onto the creation, last-write and/or last-access times of the checked files. Drive and
' folder choices are saved through edtRegistryD whenever they change and read back on load, and
' every folder change re-lists its files. On execution, msub_setDateTime first builds
' m_datSetDateTime and then, for each checked item, recovers the file name from the item text
' written by msub_selectFolder. Because of this, the third "|"-separated field of that text must
' stay the bare file name.
Option Strict On
Public Class frmSetDateTime

    Private Const mcst_strProgramName As String = "ファイル日付編集"

    ''' <summary>
    ''' Shared between the two steps: msub_setDateTimeString must fill it before any msub_setDate
    ''' call reads it.
    ''' </summary>
    Private m_datSetDateTime As DateTime

    Private Sub txtTime_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.Validated
        ' An empty box is let through, so it is not reformatted; otherwise "9:5" becomes
        ' "09:05:00".
        If txtTime.Text.Trim = "" Then Return
        txtTime.Text = Format(TimeValue(txtTime.Text), "HH:mm:ss")
    End Sub

    Private Sub txtTime_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTime.Validating
        ' Validated runs only when this handler does not cancel, so the TimeValue call there sees
        ' only text IsDate accepted.
        If txtTime.Text.Trim = "" Then Return

        If Not (IsDate(txtTime.Text)) Then
            MsgBox("入力した時刻が不正です。" & vbCrLf & "修正して下さい", MsgBoxStyle.Critical)
            txtTime.SelectAll()
            e.Cancel = True
        End If
    End Sub

    Private Sub frmSetDateTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objRegistry As New edtRegistryD
        Dim strPath As String
        Dim strDir As String

        ' The folder is read before the drive is set, because the drive handler saves the drive
        ' root as the folder.
        strDir = objRegistry.gfnc_strRegistry("setDateTime", "Dir", False)
        strPath = objRegistry.gfnc_strRegistry("setDateTime", "Drive", False)
        If strPath = "" Then strPath = "C:\"
        Me.DriveListBox1.Drive = strPath

        If strDir = "" Then strDir = "C:\"
        ' Setting Path raises DirListBox1_Change, which saves "Dir" again and fills the file list.
        Me.DirListBox1.Path = strDir
        Me.Text = mcst_strProgramName
    End Sub
    Private Sub msub_setDateTimeString()
        ' Only the picker's date part is used; its time is replaced by the box text, so "14:30"
        ' gives 14:30:00 on the picked day.
        m_datSetDateTime = CDate(Format(Me.dtpDate.Value, "yyyy/MM/dd") & " " & Me.txtTime.Text)
    End Sub
    Private Sub msub_setDate(ByVal strFileName As String)
        ' The three boxes act independently, and with none checked the file is left unchanged.
        If Me.chkMakeDateTime.Checked Then IO.File.SetCreationTime(strFileName, m_datSetDateTime)
        If Me.chkEditDateTime.Checked Then IO.File.SetLastWriteTime(strFileName, m_datSetDateTime)
        If Me.chkAccessDateTime.Checked Then IO.File.SetLastAccessTime(strFileName, m_datSetDateTime)
    End Sub
    Private Function mfnc_strLastYen(ByVal strPath As String) As String
        Dim strReturn As String
        strReturn = strPath
        ' Adds a trailing backslash only when missing, so "C:\" stays as is and "C:\Work" becomes
        ' "C:\Work\" before a file name is appended.
        If Mid$(strReturn, strReturn.Length, 1) <> "\" Then strReturn = strReturn & "\"
        Return strReturn
    End Function

    Private Sub 実行EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 実行EToolStripMenuItem.Click
        ' A menu takes no focus, so the time box is validated here before it is read.
        If Not Me.ValidateChildren() Then Return
        Call msub_setDateTime()
    End Sub

    Private Sub 終了QToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了QToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub msub_setDateTime()
        Dim i As Integer
        Dim strSplit() As String

        Call msub_setDateTimeString()

        'チェックボックスがチェックされている選択リストボックスの数だけループ
        For i = 0 To Me.CheckedListBox1.CheckedItems.Count - 1
            ' Field 2 is the file name. Trim strips the spaces that the " | " separator puts
            ' around it.
            strSplit = Me.CheckedListBox1.CheckedItems.Item(i).ToString.Split("|"c)
            Call msub_setDate(mfnc_strLastYen(Me.DirListBox1.Path) & strSplit(2).Trim)
        Next

        ' Re-listing shows the new timestamps and checks every file again.
        Call msub_selectFolder()
        MsgBox("処理が終了しました。", MsgBoxStyle.Information)
    End Sub

    Private Sub msub_selectFolder()
        Dim strFiles() As String
        Dim objFile As IO.FileInfo
        Dim i As Integer
        Dim objSorter As clsSorter

        ' Subfolders are not searched, so only files directly in the folder are listed and
        ' changed.
        strFiles = IO.Directory.GetFiles(Me.DirListBox1.Path, "*", IO.SearchOption.TopDirectoryOnly)
        objSorter = New clsSorter
        strFiles = objSorter.gfnc_objSortArray(strFiles)

        Me.CheckedListBox1.Items.Clear()

        For i = 0 To strFiles.Length - 1
            objFile = New System.IO.FileInfo(strFiles(i))
            '更新日時 ファイルサイズ　ファイル名
            Me.CheckedListBox1.Items.Add(Format$(FileDateTime(strFiles(i)), "yyyy/MM/dd HH:mm:ss") & " | " _
                                        & String.Format("{0,12:#,##0}", objFile.Length) & " | " _
                                        & System.IO.Path.GetFileName(strFiles(i)) _
                                        , True)
        Next

    End Sub

    Private Sub 目次CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 目次CToolStripMenuItem.Click
        Dim strManual As String = "http://manual.example/help/setDateTime_2_5/setDateTime_2_5.pdf"
        ' Mono no longer hands an address to the desktop, so on Linux it goes to xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", strManual)
        Else
            System.Diagnostics.Process.Start(strManual)
        End If
    End Sub

    Private Sub cmdActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActive.Click
        Dim i As Integer
        'チェックボックスを全選択
        For i = 0 To Me.CheckedListBox1.Items.Count - 1
            Me.CheckedListBox1.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub cmdPassive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPassive.Click
        Dim i As Integer
        'チェックボックスを全解除
        For i = 0 To Me.CheckedListBox1.Items.Count - 1
            Me.CheckedListBox1.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' Unlike the menu item, this button is not preceded by ValidateChildren. It relies on the
        ' time box validating as focus moves to the button.
        Call msub_setDateTime()
    End Sub

    Private Sub cmdDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDay.Click
        ' Sets the start of the day. Validated later normalises it to "00:00:00".
        Me.txtTime.Text = "00:00"
    End Sub

    Private Sub cmdHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHour.Click
        ' Truncates to the current hour, so at 14:37 this gives "14:00".
        Me.txtTime.Text = Format(Now(), "HH") & ":00"
    End Sub

    Private Sub cmdMinute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMinute.Click
        ' Drops the seconds, so the stamped time ends in :00.
        Me.txtTime.Text = Format(Now(), "HH:mm")
    End Sub

    Private Sub DriveListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveListBox1.SelectedIndexChanged
        Dim objRegistry As New edtRegistryD

        ' The drive is saved and the folder is reset to the drive root. That reset raises
        ' DirListBox1_Change, which overwrites the saved "Dir".
        objRegistry.gfnc_blnSetRegistry("setDateTime", "Drive", Me.DriveListBox1.Drive, False)
        Me.DirListBox1.Path = Me.DriveListBox1.Drive
    End Sub

    Private Sub DirListBox1_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirListBox1.Change
        Dim objRegistry As New edtRegistryD

        ' Each folder change is saved at once and replaces the list, which discards any check
        ' marks the user set.
        objRegistry.gfnc_blnSetRegistry("setDateTime", "Dir", Me.DirListBox1.Path, False)
        Call msub_selectFolder()
    End Sub
End Class
