''' <summary>
''' Tests the database import end to end: each test runs the program on a small CSV, registers
''' handlers for the DbAccess and DBTBL_Select dialogs, clicks btn_DB and then checks the grid, the
''' collected messages, the names of the dialogs shown or the files written. Database builds a
''' SQLite file, and Connect points the connection dialog at it through the provider and server
''' boxes. A handler has to be registered before the click that opens its dialog, so the order of
''' steps inside each lambda matters.
''' </summary>
Public Class DbTests

    ''' <summary>A SQLite file with two tables; t holds a NULL, a comma, a line break and a tab.</summary>
    Private Shared Function Database() As String
        ' MakeDatabase is expected to supply table t with rows 1 and 2 (the grid check in
        ' PicksATableAndLoadsItIntoTheGrid expects "1|a" and "2|<NULL>"); this adds rows 3 to 5
        ' and a second table.
        Dim FilePath = StandInTests.MakeDatabase("db.db")
        Using Conn As New SqliteConnection("Data Source=" & FilePath)
            Conn.Open()
            ' Row 3 holds a comma, row 4 a CR LF built with char(13, 10) and row 5 a tab from
            ' char(9), which are the three cell contents the program warns about; table other
            ' sorts before t in the table list.
            Using Cmd As New SqliteCommand("INSERT INTO t VALUES (3, 'x,y'), (4, 'l1' || char(13, 10) || 'l2'), (5, 'p' || char(9) || 'q'); CREATE TABLE other (v TEXT);", Conn)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The path becomes the server text in Connect, which DB_Open turns into the Data Source it
        ' opens.
        Return FilePath
    End Function

    ''' <summary>
    ''' DB_Open uses only the Data Source part of the connection string, so the provider chosen here
    ''' shapes only the text the form builds, as "Provider=SQLOLEDB;Data Source=&lt;path&gt;;".
    ''' </summary>
    Private Shared Sub Connect(ByVal D As Form, ByVal FilePath As String)
        Dim A = CType(D, DbAccess)
        A.cmb_Provider.Text = "SQLOLEDB"
        A.txt_Server.Text = FilePath
    End Sub

    <Fact>
    Public Sub DbButtonRefusesWithoutTheModuleAndListsProvidersWithIt()
        Dim Providers As String() = Nothing
        Dim Here = Directory.GetCurrentDirectory()
        ' The module is looked up beside the program's assembly, so the test renames it there
        ' rather than in the current directory.
        Dim ModuleFile = Path.Combine(Path.GetDirectoryName(GetType(MainForm).Assembly.Location), "DBAccessClass.dll")
        RunProgram({WriteFile("db.csv", "a" & vbCrLf & "1" & vbCrLf, SJIS())}, Sub(F)
                                                                                 ' The Finally puts the file back even if the click
                                                                                 ' throws, so later tests still find the module.
                                                                                 File.Move(ModuleFile, ModuleFile & ".away")
                                                                                 Try
                                                                                     F.btn_DB.PerformClick()
                                                                                 Finally
                                                                                     File.Move(ModuleFile & ".away", ModuleFile)
                                                                                 End Try
                                                                                 ' The handler is registered only after the refused
                                                                                 ' click, so only the second click's dialog fills
                                                                                 ' Providers.
                                                                                 Dialogs("DbAccess") = Sub(D)
                                                                                                           Providers = CType(D, DbAccess).cmb_Provider.Items.Cast(Of String).ToArray()
                                                                                                           D.Close()
                                                                                                       End Sub
                                                                                 ' The module is found beside the program from any current directory.
                                                                                 Directory.SetCurrentDirectory(Path.GetTempPath())
                                                                                 ' The current directory is the temp folder here, so
                                                                                 ' the dialog can only open if the module is found
                                                                                 ' through the program's own location.
                                                                                 F.btn_DB.PerformClick()
                                                                                 Directory.SetCurrentDirectory(Here)
                                                                             End Sub)
        ' Single fails unless exactly one message was shown, so the second, successful click must
        ' raise none.
        Assert.Contains("DBAccessClass.dll", Messages.Single())
        ' The list matches PROVIDER_LIST split at its commas, in the same order.
        Assert.Equal({"SQLOLEDB", "MSDAORA", "OraOLEDB.Oracle", "ODP", "Microsoft.Jet.OLEDB.4.0", "Microsoft.ACE.OLEDB.12.0"}, Providers)
    End Sub

    <Fact>
    Public Sub ConnectBuildsTheStringAndReportsAFileThatIsNoDatabase()
        Dim Built As String = ""
        ' The file is plain text with an .mdb name; opening succeeds lazily, but the schema read
        ' in DB_Open fails and sets ErrMSG.
        Dim NoDb = WriteFile("nodb.mdb", "no database here at all", Encoding.ASCII)
        RunProgram({WriteFile("db.csv", "a" & vbCrLf & "1" & vbCrLf, SJIS())}, Sub(F)
                                                                                 Dialogs("DbAccess") = Sub(D)
                                                                                                           Dim A = CType(D, DbAccess)
                                                                                                           Connect(D, NoDb)
                                                                                                           A.txt_Initial_Catalog.Text = "cat"
                                                                                                           ' Built is read before the connect click, so it
                                                                                                           ' shows the string rebuilt from the boxes as they
                                                                                                           ' were edited.
                                                                                                           Built = A.txt_Connection.Text
                                                                                                           A.btn_Connection.PerformClick()
                                                                                                           D.Close()
                                                                                                       End Sub
                                                                                 F.btn_DB.PerformClick()
                                                                             End Sub)
        ' With no user ID the string ends with Integrated Security=SSPI;
        ' ConnectionSettingsAreSavedAndReadBack shows User ID and Password in that place instead.
        Assert.Equal("Provider=SQLOLEDB;Data Source=" & NoDb & ";Initial Catalog=cat;Integrated Security=SSPI;", Built)
        Assert.StartsWith("エラーが発生しました。", Messages.Single())
        ' A failed connect must not go on to the table picker.
        Assert.DoesNotContain("DBTBL_Select", Shown)
    End Sub

    <Fact>
    Public Sub PicksATableAndLoadsItIntoTheGrid()
        Dim Lists As String = "", Filtered As String = "", Count As String = ""
        Dim FilePath = Database()
        ' The save goes to the temp folder the other test files use; deleting the file first keeps
        ' the check at the end from reading an older run's file.
        Dim Saved = Path.Combine(Path.GetTempPath(), "CSVEditorTests", "t.csv")
        File.Delete(Saved)
        RunProgram({WriteFile("db.csv", "a" & vbCrLf & "1" & vbCrLf, SJIS())}, Sub(F)
                                                                                 Dialogs("DbAccess") = Sub(D)
                                                                                                           Connect(D, FilePath)
                                                                                                           CType(D, DbAccess).btn_Connection.PerformClick()
                                                                                                       End Sub
                                                                                 Dialogs("DBTBL_Select") = Sub(D)
                                                                                                               Dim S = CType(D, DBTBL_Select)
                                                                                                               ' ListBox1 holds the normal tables sorted by name
                                                                                                               ' and ListBox2 the system ones, where getTblList
                                                                                                               ' adds sqlite_master itself because that table has
                                                                                                               ' no row of its own in sqlite_master, giving
                                                                                                               ' "other,t/sqlite_master".
                                                                                                               Lists = String.Join(",", S.ListBox1.Items.Cast(Of String)) & "/" & String.Join(",", S.ListBox2.Items.Cast(Of String))
                                                                                                               ' "OTH" still matches "other", so the filter into
                                                                                                               ' ListBox1_1 ignores case.
                                                                                                               S.txt_Find.Text = "OTH"
                                                                                                               Filtered = String.Join(",", S.ListBox1_1.Items.Cast(Of String))
                                                                                                               ' The filter is cleared before picking, so t is
                                                                                                               ' chosen from the full list.
                                                                                                               S.txt_Find.Text = ""
                                                                                                               S.ListBox1.SelectedItem = "t"
                                                                                                               ' The count label shows t's row count, 5, once t is
                                                                                                               ' selected.
                                                                                                               Count = S.lbl_Count.Text
                                                                                                               S.btn_OK.PerformClick()
                                                                                                           End Sub
                                                                                 F.btn_DB.PerformClick()
                                                                                 ' NULL is shown as <NULL>, the CR LF inside row 4
                                                                                 ' stays within one cell, and the headers are t's
                                                                                 ' column names.
                                                                                 Assert.Equal("id|name" & vbLf & "1|a" & vbLf & "2|<NULL>" & vbLf & "3|x,y" & vbLf & "4|l1" & vbCrLf & "l2" & vbLf & "5|p" & vbTab & "q",
                                                                                              F.DataGridView1.Columns(0).HeaderText & "|" & F.DataGridView1.Columns(1).HeaderText & vbLf & GridText(F))
                                                                                 Assert.Equal("読込完了 ：5行", F.lbl_Msg.Text)
                                                                                 ' The grid is named after the table with .csv
                                                                                 ' appended, which becomes the default name for the
                                                                                 ' save below.
                                                                                 Assert.Equal("t.csv", F.FilePath)
                                                                                 Dialogs("SaveOption") = Sub(D) CType(D, SaveOption).Button1.PerformClick()
                                                                                 Dialogs("DialogForm") = Sub(D) SaveFileAs(D, Saved)
                                                                                 F.btn_Save.PerformClick()
                                                                                 ' Without the header flag the columns are named as a file's are.
                                                                                 F.MidashiFLG = False
                                                                                 F.btn_DB.PerformClick()
                                                                                 ' Only the first data row is compared, because the
                                                                                 ' column names are the point here.
                                                                                 Assert.Equal("Col_0|Col_1" & vbLf & "1|a", F.DataGridView1.Columns(0).HeaderText & "|" & F.DataGridView1.Columns(1).HeaderText & vbLf & GridText(F).Split(vbLf)(0))
                                                                             End Sub)
        Assert.Equal("other,t/sqlite_master", Lists)
        Assert.Equal("other", Filtered)
        ' The save writes comma-delimited CR LF lines in SJIS, and <NULL> is stored as plain text.
        ' Only the first rows are checked, since the rows with a comma or line break may be
        ' written differently.
        Assert.StartsWith("id,name" & vbCrLf & "1,a" & vbCrLf & "2,<NULL>" & vbCrLf, File.ReadAllText(Saved, SJIS()))
        Assert.Equal("5", Count)
        ' Six messages arrive in all; the first three are the warnings for a line break, a comma
        ' and a tab in cells, in that order, and the other three are not checked.
        Assert.Equal(6, Messages.Count)
        Assert.StartsWith("改行コードを含んだセルが存在します。", Messages(0))
        Assert.StartsWith("カンマを含んだセルが存在します。", Messages(1))
        Assert.StartsWith("ＴＡＢコードを含んだセルが存在します。", Messages(2))
    End Sub

    <Fact>
    Public Sub TableListButtonLoadsTheListIntoTheGrid()
        Dim FilePath = Database()
        Dim FullLists As New List(Of Boolean)
        RunProgram({WriteFile("db.csv", "a" & vbCrLf & "1" & vbCrLf, SJIS())}, Sub(F)
                                                                                 Dialogs("DbAccess") = Sub(D)
                                                                                                           Connect(D, FilePath)
                                                                                                           CType(D, DbAccess).btn_Connection.PerformClick()
                                                                                                       End Sub
                                                                                 Dialogs("DBTBL_Select") = Sub(D)
                                                                                                               Dim S = CType(D, DBTBL_Select)
                                                                                                               ' Visibility is recorded on each opening, to show
                                                                                                               ' the full list comes back after the filter used
                                                                                                               ' below.
                                                                                                               FullLists.Add(S.ListBox1.Visible)
                                                                                                               S.txt_Find.Text = "OTH"
                                                                                                               ' The list button is clicked while "OTH" is typed,
                                                                                                               ' and the check below shows the typed filter does
                                                                                                               ' not narrow the list sent to the grid.
                                                                                                               S.btn_GetTBL_List.PerformClick()
                                                                                                           End Sub
                                                                                 F.btn_DB.PerformClick()
                                                                                 Assert.Equal("No|Table_ID|TYPE", F.DataGridView1.Columns(0).HeaderText & "|" & F.DataGridView1.Columns(1).HeaderText & "|" & F.DataGridView1.Columns(2).HeaderText)
                                                                                 ' All three tables are listed and numbered from 1:
                                                                                 ' normal ones first with "-" in TYPE, then system
                                                                                 ' ones marked SYSTEM.
                                                                                 Assert.Equal("1|other|-" & vbLf & "2|t|-" & vbLf & "3|sqlite_master|SYSTEM", GridText(F))
                                                                                 ' The next connection shows the full lists again, not the last filter.
                                                                                 F.btn_DB.PerformClick()
                                                                             End Sub)
        ' One entry per opening: both show the full ListBox1.
        Assert.Equal({True, True}, FullLists)
    End Sub

    <Fact>
    Public Sub ConnectionSettingsAreSavedAndReadBack()
        ' The settings file is deleted first so the line count checked below comes from this run's
        ' save only.
        Dim Con = Path.Combine(Path.GetTempPath(), "CSVEditorTests", "settings.con")
        File.Delete(Con)
        ' An empty .xls file is enough, because opening it only has to fill in the server box.
        Dim Xls = WriteFile("book.xls", "", Encoding.ASCII)
        Dim Read As String = "", Server As String = ""
        RunProgram({WriteFile("db.csv", "a" & vbCrLf & "1" & vbCrLf, SJIS())}, Sub(F)
                                                                                 Dialogs("DbAccess") = Sub(D)
                                                                                                           Dim A = CType(D, DbAccess)
                                                                                                           ' The server path is only saved and read back, never
                                                                                                           ' opened, so it need not exist.
                                                                                                           Connect(D, "/data/x.db")
                                                                                                           A.txt_UID.Text = "user"
                                                                                                           A.txt_Pass.Text = "pw"
                                                                                                           ' The file dialog handler is swapped before each
                                                                                                           ' button, so every dialog gets the path meant for
                                                                                                           ' it.
                                                                                                           Dialogs("DialogForm") = Sub(S) SaveFileAs(S, Con)
                                                                                                           A.btn_SaveCon.PerformClick()
                                                                                                           ' Clearing the boxes makes the values read back come
                                                                                                           ' from the file rather than from what was left on
                                                                                                           ' the form.
                                                                                                           A.txt_Server.Text = "" : A.txt_UID.Text = "" : A.txt_Pass.Text = ""
                                                                                                           Dialogs("DialogForm") = Sub(S) OpenFile(S, Con)
                                                                                                           A.btn_OpenFile.PerformClick()
                                                                                                           ' The provider and connection string are captured
                                                                                                           ' too, to show that loading the file rebuilds the
                                                                                                           ' string.
                                                                                                           Read = A.txt_Server.Text & "|" & A.cmb_Provider.Text & "|" & A.txt_UID.Text & "|" & A.txt_Pass.Text & "|" & A.txt_Connection.Text
                                                                                                           Dialogs("DialogForm") = Sub(S) OpenFile(S, Xls)
                                                                                                           ' Opening a workbook instead of a settings file puts
                                                                                                           ' its path in the server box.
                                                                                                           A.btn_OpenFile.PerformClick()
                                                                                                           Server = A.txt_Server.Text
                                                                                                           D.Close()
                                                                                                       End Sub
                                                                                 F.btn_DB.PerformClick()
                                                                             End Sub)
        ' Six lines are written for the settings.
        Assert.Equal(6, File.ReadAllLines(Con).Length)
        ' With a user ID and password the string carries User ID and Password in place of
        ' Integrated Security=SSPI.
        Assert.Equal("/data/x.db|SQLOLEDB|user|pw|Provider=SQLOLEDB;Data Source=/data/x.db;User ID=user;Password=pw;", Read)
        Assert.Equal(Xls, Server)
    End Sub

End Class
