' Registers and checks a license file stored next to the application. Registration accepts the
' entered key only when it equals a fixed string and a user name is given. It then writes a single
' line to License.LSK holding the title, a hash of assembly name, user name and timestamp with "A"
' appended, the user name and the timestamp. CheckLicenseKey reads that line back, rebuilds the
' hash from the stored name and date, and compares the two. So the written format, the parsing,
' the shift-jis encoding and getMD5 must stay in step.
Imports System.Text

Public Class frmLicense

    'ライセンスキー用の文字列
    Private LicenseKeyText As String = "wpksdhmxyeagz"

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------------------------------------
        'アプリケーション情報の取得
        'プロジェクトのプロパティの「アプリケーション情報」ボタンをクリックし取得
        '---------------------------------------------------
        '著作権の取得
        Copyright.Text = My.Application.Info.Copyright

        'アプリケーション名の取得
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension( _
                My.Application.Info.AssemblyName)
        End If

    End Sub

    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        EnterLicense(txtLicense.Text)
    End Sub

    Private Sub EnterLicense(ByVal strLicense As String)
        Dim strAssemblyName As String
        Dim strKey As String
        Dim strDate As String
        Try
            ' The key must match exactly, with no trimming. A correct key with an empty user name
            ' falls to the ElseIf branch and shows the failure message.
            If strLicense = LicenseKeyText And txt_User_Text.Text <> "" Then
                'アプリケーション名
                strAssemblyName = My.Application.Info.AssemblyName
                'Licenseファイル作成日を記録
                strDate = Format(Now(), "yyyy-MM-dd HH:mm:ss")
                'キーの作成
                strKey = getMD5(strAssemblyName + txt_User_Text.Text + strDate) + "A"
                'licenseファイルの書き込み
                Using sw As New System.IO.StreamWriter( _
                    My.Application.Info.DirectoryPath & "\License.LSK", _
                    False, _
                    System.Text.Encoding.GetEncoding("shift-jis"))
                    'ライセンスキーの書き込み
                    sw.WriteLine(My.Application.Info.Title & " License Information / KEY:" _
                        & strKey & "/" & txt_User_Text.Text & "/" & strDate)
                    'ＣＬＯＳＥ
                    sw.Close()
                End Using
                ' This is set only on success, so the caller can tell registration apart from the
                ' Close below, which runs on every path.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                MsgBox("Successful Completion !! " & vbNewLine & "登録完了", MsgBoxStyle.Information, "License Key Check")
            ElseIf txtLicense.Text.Trim <> "" Then
                MsgBox("ライセンスチェックに失敗しました。" & vbNewLine & "次回起動時に、もう一度登録して下さい。", MsgBoxStyle.Exclamation, "License Key Check")
            End If
        Catch ex As Exception
            MsgBox("ライセンスチェック登録中にエラーが発生しました。", MsgBoxStyle.Critical, "Error")
        End Try
        '終了
        Me.Close()
    End Sub

    Public Function CheckLicenseKey() As Boolean
        Dim Reviews As Boolean = False
        Dim strKey As String
        Dim strAuthorName As String
        Dim strDate As String
        Dim strAssemblyName As String

        'アプリケーション名
        strAssemblyName = My.Application.Info.AssemblyName
        'ファイル検索
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\License.LSK") Then
                Dim strLicenseInf As String
                Using sr As New IO.StreamReader(My.Application.Info.DirectoryPath & "\License.LSK", System.Text.Encoding.GetEncoding("shift-jis"))
                    strLicenseInf = sr.ReadLine()
                    sr.Close()
                End Using
                ' Fields split on "/" are title+KEY, user, date. A "/" in the title or user name
                ' shifts these fields and the check fails. A short or empty line throws, is
                ' caught, and ends with the file being deleted.
                strAuthorName = Split(strLicenseInf, "/")(2)
                strDate = Split(strLicenseInf, "/")(3)
                ' Takes the text after the first ":" in the "… KEY:hash" field, which is the
                ' stored hash.
                strLicenseInf = Split(Split(strLicenseInf, "/")(1), ":")(1)
                If strLicenseInf = getMD5(strAssemblyName + strAuthorName + strDate) + "A" Then
                    Reviews = True
                End If
            End If
        Catch ex As Exception
            MsgBox("ライセンスチェック中にエラーが発生しました。", MsgBoxStyle.Critical, "Error")
        End Try
        ' False covers a mismatch, a parse error and a missing file. Any existing file is deleted,
        ' so the user must register again.
        If Reviews = False Then
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\License.LSK") = True Then
                Kill(My.Application.Info.DirectoryPath & "\License.LSK")
            End If
        End If
        '復帰
        Return Reviews
    End Function

    Private Function getMD5(ByVal s As String) As String
        Dim sBytes As Byte()
        sBytes = Encoding.UTF8.GetBytes(s)
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim hash As Byte() = md5.ComputeHash(sBytes)
        md5.Clear()
        ' 16 hash bytes give "ab-12-…", which after removing the dashes becomes 32 lowercase hex
        ' characters, or 33 with the "A".
        Dim ret As String = BitConverter.ToString(hash).ToLower()
        ret = ret.Replace("-", "")
        Return ret
    End Function

End Class
