Imports System.IO
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives frmSetDateTime on files made in a temporary folder. Its settings go to the user's
' registry key Software\setDateTime, as the program's own do.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Random folder name under the temp path, so each test instance works in a folder of its own
    ''' that Dispose later deletes.
    ''' </summary>
    Private ReadOnly m_strDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly m_objForm As New frmSetDateTime

    Public Sub New()
        ' Each test starts with nothing saved, and leaves nothing that names its folder.
        Registry.CurrentUser.DeleteSubKeyTree("Software\setDateTime", False)
        ' A subfolder sits beside the files so the tests can check that only files, not folders,
        ' reach the checked list.
        Directory.CreateDirectory(Path.Combine(m_strDir, "sub"))
        File.WriteAllText(Path.Combine(m_strDir, "b.txt"), "bb")
        File.WriteAllText(Path.Combine(m_strDir, "a.txt"), "a")
        ' An array with upper bound 1233 holds 1234 bytes, which the list later shows as "1,234".
        File.WriteAllBytes(Path.Combine(m_strDir, "c.dat"), New Byte(1233) {})
        ' GetFiles returns only the three files, so the loop leaves "sub" alone, and the fixed
        ' times make the expected list text and later access-time checks exact.
        For Each strFile As String In Directory.GetFiles(m_strDir)
            File.SetLastWriteTime(strFile, #5/6/2010 7:08:09 AM#)
            File.SetLastAccessTime(strFile, #5/6/2011 7:08:09 AM#)
        Next
    End Sub

    ''' <summary>
    ''' Runs after each test; passing False to DeleteSubKeyTree keeps it from throwing when the test
    ''' saved nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_objForm.Dispose()
        Directory.Delete(m_strDir, True)
        Registry.CurrentUser.DeleteSubKeyTree("Software\setDateTime", False)
    End Sub

    ''' <summary>
    ''' Searches nested containers too and takes the first match, so an unknown name throws instead
    ''' of returning Nothing.
    ''' </summary>
    Private Function Find(Of T As Control)(ByVal strName As String) As T
        Return CType(m_objForm.Controls.Find(strName, True)(0), T)
    End Function

    ''' <summary>
    ''' Looks only one level down, at the direct drop-down items of each top-level menu, and First
    ''' throws when no item has that name.
    ''' </summary>
    Private Function Menu(ByVal strName As String) As ToolStripItem
        Return m_objForm.MainMenuStrip.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)).First(Function(m) m.Name = strName)
    End Function

    ''' <summary>
    ''' Prefixes each entry with "x " when ticked and two spaces when not, so one string comparison
    ''' checks both the tick and the row text.
    ''' </summary>
    Private Function Items() As String()
        Dim objList As CheckedListBox = Find(Of CheckedListBox)("CheckedListBox1")
        Return objList.Items.Cast(Of Object).Select(Function(o, i) If(objList.GetItemChecked(i), "x ", "  ") & o.ToString).ToArray
    End Function

    ''' <summary>
    ''' Reads the raw value the form saved under Software\setDateTime in the user's hive.
    ''' </summary>
    Private Shared Function Saved(ByVal strKey As String) As Object
        Return Registry.CurrentUser.OpenSubKey("Software\setDateTime").GetValue(strKey)
    End Function

    ' Runs an action that opens a modal dialog, closes the dialog and returns its texts.
    Private Shared Function Dismiss(ByVal objAction As Action) As String
        ' Stays Nothing when no modal form appears, which lets a test assert that no message was
        ' shown.
        Dim strSeen As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, and the modal dialog's own message loop
        ' keeps pumping it while the action below is blocked inside that dialog.
        Dim objTimer As New Timer With {.Interval = 100}
        AddHandler objTimer.Tick,
            Sub()
                For Each objForm As Form In Application.OpenForms
                    If objForm.Modal Then
                        ' Stopped before closing, so the timer cannot fire again on a later form.
                        objTimer.Stop()
                        ' The message text is read from a private field by reflection; a form
                        ' without that field contributes an empty part.
                        Dim objText = objForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        ' Result is title, message and each child control's text, joined by "|".
                        strSeen = objForm.Text & "|" & If(objText Is Nothing, "", CStr(objText.GetValue(objForm))) & "|" &
                                  String.Join("|", objForm.Controls.Cast(Of Control).Select(Function(c) c.Text))
                        objForm.Close()
                        Exit For
                    End If
                Next
            End Sub
        objTimer.Start()
        ' Blocks until the tick handler closes the dialog, or returns at once if the action opens
        ' none.
        objAction()
        objTimer.Dispose()
        Return strSeen
    End Function

    <Fact>
    Public Sub OpensOnTheRootWhenNothingIsSaved()
        m_objForm.Show()

        ' With nothing saved, the folder list opens at the root "/".
        Assert.Equal("ファイル日付編集", m_objForm.Text)
        Assert.Equal("/", Find(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)("DirListBox1").Path)
    End Sub

    <Fact>
    Public Sub ChoosingAFolderListsItsFilesAndTheNextStartOpensOnIt()
        m_objForm.Show()
        ' Setting Path raises Change, and the form reacts by saving the folder as "Dir" and
        ' listing its files.
        Find(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)("DirListBox1").Path = m_strDir

        Assert.Equal(m_strDir, Saved("Dir"))
        ' Rows come sorted by name even though b.txt was written first, every row starts ticked,
        ' and the size is right-aligned with a thousands separator.
        Assert.Equal({"x 2010/05/06 07:08:09 |            1 | a.txt",
                      "x 2010/05/06 07:08:09 |            2 | b.txt",
                      "x 2010/05/06 07:08:09 |        1,234 | c.dat"}, Items())

        ' A fresh form reads the saved "Dir" back from the registry and opens on it.
        Using objNext As New frmSetDateTime
            objNext.Show()
            Assert.Equal(m_strDir, CType(objNext.Controls.Find("DirListBox1", True)(0), Microsoft.VisualBasic.Compatibility.VB6.DirListBox).Path)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingADriveSavesItAndMovesToItsRoot()
        m_objForm.Show()
        Dim objDrives As ComboBox = Find(Of ComboBox)("DriveListBox1")
        ' A second drive, as on a machine with a disk mounted at the test folder.
        objDrives.SelectedIndex = objDrives.Items.Add(m_strDir)

        Assert.Equal(m_strDir, Saved("Drive"))
        Assert.Equal(m_strDir, Find(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)("DirListBox1").Path)
        Assert.Equal(m_strDir, Saved("Dir"))
        Assert.Equal(3, Items.Length)
    End Sub

    <Fact>
    Public Sub SelectAllAndClearAllTickEveryFile()
        m_objForm.Show()
        Find(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)("DirListBox1").Path = m_strDir

        ' cmdPassive clears every tick and cmdActive sets them all again.
        Find(Of Button)("cmdPassive").PerformClick()
        Assert.All(Items, Sub(s) Assert.StartsWith("  ", s))
        Find(Of Button)("cmdActive").PerformClick()
        Assert.All(Items, Sub(s) Assert.StartsWith("x ", s))
    End Sub

    <Fact>
    Public Sub DayHourAndMinuteButtonsFillTheTime()
        m_objForm.Show()
        Dim objTime As TextBox = Find(Of TextBox)("txtTime")

        Find(Of Button)("cmdHour").PerformClick()
        ' Hour fills the current hour with ":00", Minute adds the current minutes, and Day resets
        ' to midnight.
        Assert.Equal(Now.ToString("HH") & ":00", objTime.Text)
        Find(Of Button)("cmdMinute").PerformClick()
        Assert.Equal(Now.ToString("HH:mm"), objTime.Text)
        Find(Of Button)("cmdDay").PerformClick()
        Assert.Equal("00:00", objTime.Text)
    End Sub

    <Fact>
    Public Sub TimeBoxRejectsANonTimeAndRewritesAGoodOne()
        m_objForm.Show()
        Dim objTime As TextBox = Find(Of TextBox)("txtTime")
        ' Focus must start in the box, since validation runs only when focus leaves it.
        objTime.Focus()

        ' Focus leaving the box validates it.
        Dim objNext As Button = Find(Of Button)("cmdDay")

        objTime.Text = "25:99"
        ' An impossible time raises a message, and cancelling validation keeps focus in the box.
        Assert.Contains("入力した時刻が不正です", Dismiss(Sub() objNext.Focus()))
        Assert.Same(objTime, m_objForm.ActiveControl)

        objTime.Text = "9:5"
        objNext.Focus()
        ' A loose "9:5" is rewritten in full as "09:05:00" once it passes validation.
        Assert.Equal("09:05:00", objTime.Text)

        objTime.Text = " "
        objTime.Focus()
        ' A blank box passes without any message, so focus is free to move on.
        Assert.Null(Dismiss(Sub() objNext.Focus()))
        Assert.Same(objNext, m_objForm.ActiveControl)
    End Sub

    <Fact>
    Public Sub RunSetsTheTickedTimesOfTheTickedFiles()
        m_objForm.Show()
        Find(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)("DirListBox1").Path = m_strDir
        ' Index 1 is b.txt, because rows are sorted a, b, c.
        Find(Of CheckedListBox)("CheckedListBox1").SetItemChecked(1, False)
        ' Mono writes a creation time to the access time, so both are unticked here.
        Find(Of CheckBox)("chkMakeDateTime").Checked = False
        Find(Of CheckBox)("chkAccessDateTime").Checked = False
        ' The picker's date and the box's time combine into the target time 2001-02-03 04:05:06.
        Find(Of DateTimePicker)("dtpDate").Value = #2/3/2001#
        Find(Of TextBox)("txtTime").Text = "04:05:06"

        Assert.Contains("処理が終了しました。", Dismiss(Sub() Find(Of Button)("cmdSubmit").PerformClick()))

        Dim strA As String = Path.Combine(m_strDir, "a.txt")
        ' a.txt and c.dat get the new write time; b.txt keeps its fixture time because it was
        ' unticked, and a.txt keeps its access time because that box was unticked.
        Assert.Equal(#2/3/2001 4:05:06 AM#, File.GetLastWriteTime(strA))
        Assert.Equal(#5/6/2011 7:08:09 AM#, File.GetLastAccessTime(strA))
        Assert.Equal(#2/3/2001 4:05:06 AM#, File.GetLastWriteTime(Path.Combine(m_strDir, "c.dat")))
        Assert.Equal(#5/6/2010 7:08:09 AM#, File.GetLastWriteTime(Path.Combine(m_strDir, "b.txt")))
        ' The list is refilled after a run, showing the new time, with every row ticked again.
        Assert.Equal("x 2001/02/03 04:05:06 |            1 | a.txt", Items()(0))
        Assert.StartsWith("x ", Items()(1))

        ' The menu 処理 → 実行 does the same.
        Find(Of CheckBox)("chkMakeDateTime").Checked = True
        Find(Of CheckBox)("chkAccessDateTime").Checked = True
        ' b.txt is ticked again after the refill, so this menu run with all boxes ticked now
        ' changes its access time too.
        Dismiss(Sub() Menu("実行EToolStripMenuItem").PerformClick())
        Assert.Equal(#2/3/2001 4:05:06 AM#, File.GetLastAccessTime(Path.Combine(m_strDir, "b.txt")))

        ' A bad time still in the box is refused by the menu too, and no file is touched.
        Dim objTime As TextBox = Find(Of TextBox)("txtTime")
        objTime.Focus()
        objTime.Text = "25:99"
        ' A new date shows that nothing was written: a.txt must keep the 2001 time.
        Find(Of DateTimePicker)("dtpDate").Value = #3/4/2002#
        Assert.Contains("入力した時刻が不正です", Dismiss(Sub() Menu("実行EToolStripMenuItem").PerformClick()))
        Assert.Equal(#2/3/2001 4:05:06 AM#, File.GetLastWriteTime(strA))
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        m_objForm.Show()
        Menu("終了QToolStripMenuItem").PerformClick()
        ' Closing a form that was opened with Show disposes it.
        Assert.True(m_objForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub ContentsHandsTheManualToTheOpener()
        ' A recording xdg-open of the test's own, first on PATH.
        Dim strScript As String = Path.Combine(m_strDir, "xdg-open")
        File.WriteAllText(strScript, "#!/bin/sh" & vbLf & "printf %s ""$*"" > """ & strScript & ".args""" & vbLf)
        Process.Start("chmod", "+x " & strScript).WaitForExit()
        ' Putting the temp folder first on PATH makes the form launch this script instead of the
        ' system opener.
        Environment.SetEnvironmentVariable("PATH", m_strDir & ":" & Environment.GetEnvironmentVariable("PATH"))
        m_objForm.Show()

        Menu("目次CToolStripMenuItem").PerformClick()
        ' Polls for up to 50 × 100 ms = 5 seconds, since the opener runs as a separate process.
        For i As Integer = 1 To 50
            If File.Exists(strScript & ".args") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The shell creates the file for the redirect before printf writes into it, so a short
        ' extra wait lets the content land.
        Threading.Thread.Sleep(100)
        Assert.Equal("http://manual.example/help/setDateTime_2_5/setDateTime_2_5.pdf", File.ReadAllText(strScript & ".args"))
    End Sub

    <Fact>
    Public Sub VersionInfoShowsTheProgramsVersion()
        m_objForm.Show()
        ' The About dialog opens modally, and its version label contributes to the collected
        ' texts.
        Dim strSeen As String = Dismiss(Sub() Menu("バージョン情報AToolStripMenuItem").PerformClick())

        Assert.StartsWith("バージョン情報|", strSeen)
        Assert.Contains(GetType(frmSetDateTime).Assembly.GetName().Version.ToString, strSeen)
    End Sub
End Class
