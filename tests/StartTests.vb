''' <summary>
''' Starts the program with a Shift-JIS CSV path as its only argument and checks the main window:
''' the first line becomes the headers, a quoted field holding a comma stays one cell with its
''' quotes kept, and RowCount is one more than the two data lines.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub OpensTheFileNamedOnTheCommandLine()
        Dim FilePath = WriteFile("start.csv", "ID,名前,メモ" & vbCrLf & "1,""a,b"",x" & vbCrLf & "2,山田,y" & vbCrLf, SJIS())
        RunProgram({FilePath}, Sub(F)
                                   Assert.Equal("ID", F.DataGridView1.Columns(0).HeaderText)
                                   Assert.Equal("名前", F.DataGridView1.Columns(1).HeaderText)
                                   Assert.Equal("""a,b""", F.DataGridView1.Rows(0).Cells(1).Value)
                                   Assert.Equal("山田", F.DataGridView1.Rows(1).Cells(1).Value)
                                   Assert.Equal(3, F.DataGridView1.RowCount)
                                   Assert.Equal("読込完了 ：2行", F.lbl_Msg.Text)
                                   Assert.Equal(FilePath, F.lbl_FilePath.Text)
                               End Sub)
    End Sub

End Class
