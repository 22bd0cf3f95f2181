Imports Microsoft.Win32

''' <summary>
''' Tests the tray icon's menu and the program's exit, window size and file association commands,
''' each in a run started by RunProgram on the small CSV from AnyFile. Modal forms are handled
''' through UI's Dialogs and Shown, and message boxes are read from Messages. Registry checks go
''' through Registry.ClassesRoot, and settings through the shared MySettings.Default, which the exit
''' test sets back afterwards.
''' </summary>
Public Class TrayTests

    Private Shared Function AnyFile() As String
        ' Every test opens the same two-line Shift-JIS file, so the tests differ only in what they
        ' do with the window.
        Return WriteFile("tray.csv", "a,b" & vbCrLf & "1,2" & vbCrLf, SJIS())
    End Function

    <Fact>
    Public Sub TrayMenuShowsTheVersionWindow()
        Dim Title As String = "", Version As String = "", Copyright As String = ""
        RunProgram({AnyFile()}, Sub(F)
                                    ' The tray icon uses the window's own context menu, so the
                                    ' menu items clicked below are the ones the tray shows.
                                    Assert.Same(F.ContextMenuStrip1, F.NotifyIcon1.ContextMenuStrip)
                                    Dialogs("SplashScreen1") = Sub(D)
                                                                   Dim S = CType(D, SplashScreen1)
                                                                   Title = S.ApplicationTitle.Text
                                                                   Version = S.Version.Text
                                                                   Copyright = S.Copyright.Text
                                                                   D.Close()
                                                               End Sub
                                    F.バージョン情報ToolStripMenuItem.PerformClick()
                                End Sub)
        ' Among modal forms other than message boxes, only the version window appeared.
        Assert.Equal({"SplashScreen1"}, Shown)
        Dim Info = CSVEditor_MIRORIO.My.MyProject.Application.Info
        Assert.Equal(Info.Title, Title)
        ' The label need only contain the version, so other text may surround it.
        Assert.Contains(Info.Version.ToString, Version)
        Assert.Equal(Info.Copyright, Copyright)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgramAndSavesTheWindowSize()
        Dim Settings = CSVEditor_MIRORIO.My.MySettings.Default
        RunProgram({AnyFile()}, Sub(F)
                                    F.Width = 777
                                    F.ExitToolStripMenuItem.PerformClick()
                                    ' Exit disposes the window rather than only hiding it.
                                    Assert.True(F.IsDisposed)
                                    ' The tray icon goes with the window: left to its finalizer, it kept Mono from exiting.
                                    Assert.Null(F.NotifyIcon1.Icon)
                                End Sub)
        ' Read after the run ends: the width set before Exit was saved.
        Assert.Equal(777, Settings.Width)
        Assert.Equal("Normal", Settings.WindowState)
        ' Mono reports a window that the window manager maximized as Normal, covering the working area.
        RunProgram({AnyFile()}, Sub(F) F.Bounds = Screen.FromControl(F).WorkingArea)
        Assert.Equal("Maximized", Settings.WindowState)
        ' Set back so that later runs in this process do not start from Maximized.
        Settings.WindowState = "Normal"
    End Sub

    <Fact>
    Public Sub DoubleClickingTheTrayIconRestoresTheWindow()
        RunProgram({AnyFile()}, Sub(F)
                                    F.WindowState = FormWindowState.Minimized
                                    ' The handler is private, so it is found by reflection and
                                    ' called with a left double click, as the icon's event would
                                    ' call it.
                                    Dim Handler = GetType(MainForm).GetMethod("NotifyIcon1_MouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                    Handler.Invoke(F, {F.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
                                    Assert.Equal(FormWindowState.Normal, F.WindowState)
                                End Sub)
    End Sub

    <Fact>
    Public Sub AssociatesCsvAndConFilesAndReportsASecondRemoval()
        ' The trailing space is part of the key name the test expects.
        Dim ProgId As String = CSVEditor_MIRORIO.My.MyProject.Application.Info.ProductName & "CSV ファイル(.csv) "
        Dim Open As Boolean = False
        RunProgram({AnyFile()}, Sub(F)
                                    F.CSVを関連付けるToolStripMenuItem.PerformClick()
                                    Assert.Equal(ProgId, Registry.ClassesRoot.OpenSubKey(".csv").GetValue(""))
                                    ' The open command ends with a closing quote, a space and %1,
                                    ' the opened file passed as the argument.
                                    Assert.EndsWith(""" %1", CStr(Registry.ClassesRoot.OpenSubKey(ProgId & "\shell\open\command").GetValue("")))
                                    F.接続設定conを関連付けるToolStripMenuItem.PerformClick()
                                    Assert.NotNull(Registry.ClassesRoot.OpenSubKey(".con"))
                                    F.CSVの関連付けを解除するToolStripMenuItem.PerformClick()
                                    F.接続設定conの関連付けを解除するToolStripMenuItem.PerformClick()
                                    ' Removing both associations deletes the extension keys and
                                    ' the ProgId key.
                                    Assert.Null(Registry.ClassesRoot.OpenSubKey(".csv"))
                                    Assert.Null(Registry.ClassesRoot.OpenSubKey(ProgId))
                                    Assert.Null(Registry.ClassesRoot.OpenSubKey(".con"))
                                    ' Removing again fails; the error reaches the user through the
                                    ' program's handler for errors of the message loop.
                                    Dim Failure As Exception = Assert.ThrowsAny(Of ArgumentException)(Sub() F.CSVの関連付けを解除するToolStripMenuItem.PerformClick())
                                    Application.OnThreadException(Failure)
                                    Assert.Equal(Failure.Message, Messages(0))
                                    ' Pumping messages after the handler has run shows that the
                                    ' window stays open, so the error does not end the program.
                                    Application.DoEvents()
                                    Open = F.Visible
                                End Sub)
        Assert.True(Open)
    End Sub

    <Fact>
    Public Sub LicenceDialogAtStartRefusesAWrongKeyAndWritesNoFile()
        ' The file a valid key would be written to; it must still not exist after the refusal.
        Dim LicenceFile As String = Path.Combine(CSVEditor_MIRORIO.My.MyProject.Application.Info.DirectoryPath, "License.LSK")
        RunProgram({AnyFile()}, Sub(F)
                                    Dialogs("frmLicense") = Sub(D)
                                                                Dim L = CType(D, frmLicense)
                                                                L.txt_User_Text.Text = "someone"
                                                                L.txtLicense.Text = "not-a-key"
                                                                L.btnEnter.PerformClick()
                                                            End Sub
                                    ' The licence dialog opens by itself at start, so the body
                                    ' pumps messages until it has been shown and its failure
                                    ' message has been recorded.
                                    WaitFor(Function() Shown.Contains("frmLicense") AndAlso Messages.Count > 0)
                                End Sub)
        Assert.Contains("ライセンスチェックに失敗しました。", Messages(0))
        Assert.False(File.Exists(LicenceFile))
    End Sub

    <Fact>
    Public Sub BlankKeyClosesQuietlyAndSubEditReportsNoLicence()
        Dim Checked As Boolean = True
        RunProgram({AnyFile()}, Sub(F)
                                    Dialogs("frmLicense") = Sub(D) CType(D, frmLicense).btnEnter.PerformClick()
                                    Dialogs("SubEdit") = Sub(D)
                                                             Dim S = CType(D, SubEdit)
                                                             ' Read when SubEdit opens: without a licence, the
                                                             ' delimiter option is disabled.
                                                             Checked = S.RadioButton4.Enabled
                                                             S.btn_License.PerformClick()
                                                             S.Close()
                                                         End Sub
                                    ' Column header selection is set directly and the column is
                                    ' marked selected, without clicking a header.
                                    F.DataGridView1.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
                                    F.DataGridView1.Columns(0).Selected = True
                                    F.btn_Edit.PerformClick()
                                End Sub)
        Assert.False(Checked)
        ' The licence dialog here came from btn_License inside SubEdit.
        Assert.Equal({"SubEdit", "frmLicense"}, Shown)
        ' No message at all: the blank key closes without one, and SubEdit, closed without OK,
        ' never asked for confirmation.
        Assert.Empty(Messages)
    End Sub

End Class
