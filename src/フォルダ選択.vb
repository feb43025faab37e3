' A dialog that browses folders on an FTP server, lets the user step into folders, create a folder
' and delete a folder or file, and on OK writes the chosen folder path back to the settings form.
' The host, user name, password and starting folder come from the settings form's TextBox1 to
' TextBox4. ftp_url holds the server root, ftp_file holds the URL of the folder being listed, and
' TextBox1 shows that folder's path relative to the root. Create and delete rebuild their URLs
' from ftp_url and TextBox1. Each helper sends one FtpWebRequest with the settings credentials and
' returns 0 or 1, and the handlers show a message and close the dialog when a listing fails.
Imports System.IO
Imports System.Net
Public Class フォルダ選択
    ''' <summary>
    ''' Scratch string passed ByRef to the helpers. Callers set it to a URL just before an FTP call,
    ''' and Folder_Move overwrites it with the new folder URL.
    ''' </summary>
    Dim dum As String
    Dim ftp_url As String
    ''' <summary>
    ''' URL of the folder currently listed. Load sets it and Folder_Move moves it.
    ''' </summary>
    Dim ftp_file As String
    Dim strOldUrl As String
    '----------------------------------------------------------------------
    '　テキストボックスのクリア
    '----------------------------------------------------------------------
    Private Sub Text_Clear(ByRef dum)
        ' Turning the IME off makes names typed into these boxes go in as direct input.
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox1.ImeMode = System.Windows.Forms.ImeMode.Off
        TextBox2.ImeMode = System.Windows.Forms.ImeMode.Off
        TextBox3.ImeMode = System.Windows.Forms.ImeMode.Off
    End Sub
    '----------------------------------------------------------------------
    '　アップフォルダのファイル別一覧
    '----------------------------------------------------------------------
    Public Function ViewFTPListV(ByRef dum) As Integer
        ' Sends a LIST request to the URL in dum and refills ListView1 with one row per returned
        ' line, giving the name in column 0 and "<DIR>" or an empty string in column 1. Returns 0
        ' on success and 1 on any exception.
        Dim item As ListViewItem
        Dim strmr As StreamReader
        Dim intRet As Integer = 0
        strmr = Nothing
        ' The list is cleared before the request, so a failed listing leaves it empty or partly
        ' filled. DoEvents repaints the form before the blocking network call.
        ListView1.Items.Clear()
        System.Windows.Forms.Application.DoEvents()
        Dim req As FtpWebRequest
        Dim ftpres As FtpWebResponse
        Dim strBuff As String
        Try
            'FTP転送のオブジェクトを生成
            req = CType(WebRequest.Create(dum), FtpWebRequest)
            'IDとパスワードを設定
            req.Credentials = New NetworkCredential(設定.TextBox2.Text, 設定.TextBox3.Text)
            ' The parsing below assumes Unix-style detail lines: eight whitespace-separated
            ' fields, then the name, with a leading "d" marking a folder.
            req.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            'ログインを継続しない
            req.KeepAlive = False
            'ディレクトリ一覧リクエストをサーバーへ送信する
            ftpres = CType(req.GetResponse(), FtpWebResponse)
            'サーバーからのレスポンスを受け取る用にリーダをストリームに関連付ける
            strmr = New StreamReader(ftpres.GetResponseStream())
            ' Reads until ReadLine returns Nothing. That last pass adds no row.
            Do
                item = New ListViewItem()
                'フォルダ内のフォルダー及びファイル数分ステータス情報を取得
                strBuff = strmr.ReadLine()
                '取得できた行のみ一覧に追加
                ' A leading "total" line names no entry and is skipped. The name is what follows
                ' the eight fields before it, so it may hold spaces.
                If strBuff IsNot Nothing AndAlso Not strBuff.StartsWith("total ") Then
                    'タイトル行 "ファイル資源タイプ 日付 時間 ファイル名"
                    If strBuff.StartsWith("d") = True Then
                        'フォルダー
                        item.Text = System.Text.RegularExpressions.Regex.Replace(strBuff, "^(\S+\s+){8}", "")
                        ' For "drwxr-xr-x 2 u g 4096 Jan 1 12:00 my docs", the regex strips the
                        ' eight leading fields, so the row reads "my docs" / "<DIR>". Folder_Move
                        ' and Button4_Click test that marker.
                        item.SubItems.Add("<DIR>")
                    Else
                        'ファイル
                        item.Text = System.Text.RegularExpressions.Regex.Replace(strBuff, "^(\S+\s+){8}", "")
                        item.SubItems.Add("")
                    End If
                    ListView1.Items.Add(item)
                End If
            Loop While Not strBuff Is Nothing
        Catch ex As Exception
            ' Bad host, login or path all collapse into 1, and the exception detail is dropped.
            intRet = 1
        Finally
            ' Closing the reader also closes the response stream it wraps.
            If strmr IsNot Nothing Then
                strmr.Close()
            End If
            System.Windows.Forms.Application.DoEvents()
        End Try
        Return intRet
    End Function
    '----------------------------------------------------------------------
    '　キーダウン処理
    '----------------------------------------------------------------------
    Private Sub フォルダ選択_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intRet As Integer
        ' Enter opens the selected folder just as a double-click does. KeyPreview, set in Load,
        ' routes the key to the form first.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            intRet = Folder_Move(dum)
            If intRet = 1 Then
                MsgBox("FTPサーバーへ接続ができません。しばらくしてからやり直してください。", MsgBoxStyle.OkOnly, "エラー")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                ' On failure the dialog closes without copying anything back to the settings form.
                Me.Close()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    '----------------------------------------------------------------------
    '　ロード時処理
    '----------------------------------------------------------------------
    Private Sub フォルダ選択_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRet As Integer
        Try
            Text_Clear(dum)
            ftp_url = "ftp://" & 設定.TextBox1.Text
            ftp_file = "ftp://" & 設定.TextBox1.Text
            If 設定.TextBox4.Text <> "" Then
                ftp_file += "/" & 設定.TextBox4.Text
            End If
            TextBox1.Text = 設定.TextBox4.Text
            System.Windows.Forms.Application.DoEvents()
            dum = ftp_file
            ' A failure on this first listing points to a wrong address or wrong credentials, so
            ' the message asks the user to check them.
            intRet = ViewFTPListV(dum)
            If intRet = 1 Then
                MsgBox("FTPサーバーへ接続ができません。アドレスやID又はパスワードを確認してください。", MsgBoxStyle.OkOnly, "エラー")
                Me.Close()
            End If
            ' Set only after a successful first listing, so Enter reaches KeyDown from then on.
            KeyPreview = True
        Catch ex As Exception
            MsgBox("FTPサーバーへ接続ができません。アドレスやID又はパスワードを確認してください。", MsgBoxStyle.OkOnly, "エラー")
            Me.Close()
        End Try
    End Sub
    '----------------------------------------------------------------------
    '　キャンセルボタン押下時処理
    '----------------------------------------------------------------------
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel leaves 設定.TextBox4 unchanged.
        Me.Close()
    End Sub
    '----------------------------------------------------------------------
    '　OKボタン押下時処理
    '----------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        設定.TextBox4.Text = TextBox1.Text
        ' OK has already copied TextBox1 (the folder last listed, or the path as edited) to the
        ' settings form.
        Me.Close()
    End Sub
    '----------------------------------------------------------------------
    '　移動処理
    '----------------------------------------------------------------------
    Public Function Folder_Move(ByRef dum) As Integer
        ' Builds the URL of the selected folder from ftp_file, resolves "." and "..", updates
        ' ftp_file and TextBox1, then lists the new folder. Returns 1 on any failure and 0
        ' otherwise.
        Dim intRet As Integer = 0
        Dim strName As String
        Dim strNewUrl As String
        Dim intLastSlash As Integer
        Dim intParentSlash As Integer
        Dim strFile As String
        Try
            ' Only rows marked "<DIR>" are entered. A file row, or no selection, leaves everything
            ' as it is and returns 0.
            If ListView1.SelectedItems.Count > 0 AndAlso ListView1.SelectedItems(0).SubItems(0).Text <> "" AndAlso ListView1.SelectedItems(0).SubItems(1).Text = "<DIR>" Then
                Text_Clear(dum)
                strName = ListView1.SelectedItems(0).SubItems(0).Text
                strNewUrl = Nothing
                If strName <> "" Then
                    ' The selected name is appended to the current folder URL.
                    strNewUrl = ftp_file + "/" + strName
                    If strNewUrl <> Nothing Then
                        If Mid(strNewUrl, Len(strNewUrl) - 1, 2) = ".." Then
                            strNewUrl = Mid(strNewUrl, 1, Len(strNewUrl) - 3)
                            strFile = strNewUrl
                            intLastSlash = strFile.LastIndexOf("/")
                            If intLastSlash = strFile.Length() - 1 Then
                                strFile = strFile.TrimEnd("/")
                            End If
                            intParentSlash = strFile.LastIndexOf("/")
                            If strFile.Chars(intParentSlash - 1) <> "/" Then
                                ' Removes every character after intParentSlash and keeps the slash
                                ' itself. The trailing slash is dropped further down.
                                strFile = strFile.Remove(intParentSlash + 1, (strFile.Length - 1) - intParentSlash)
                                strOldUrl = strNewUrl
                                strNewUrl = strFile
                            End If
                        End If
                        If Mid(strNewUrl, Len(strNewUrl) - 1, 2) = "/." Then
                            strNewUrl = Mid(strNewUrl, 1, Len(strNewUrl) - 2)
                        ElseIf Mid(strNewUrl, Len(strNewUrl), 1) = "/" Then
                            strNewUrl = Mid(strNewUrl, 1, Len(strNewUrl) - 1)
                        End If
                        strOldUrl = ftp_file
                        ftp_file = strNewUrl
                        If Len(ftp_file) + 2 >= Len(ftp_url) Then
                            TextBox1.Text = Mid(ftp_file, Len(ftp_url) + 2)
                            System.Windows.Forms.Application.DoEvents()
                        Else
                            TextBox1.Text = ""
                        End If
                        ' ftp_file already points at the new folder before the listing. The caller
                        ' closes the dialog if the listing fails.
                        dum = ftp_file
                        If ViewFTPListV(dum) = 1 Then
                            intRet = 1
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            intRet = 1
        End Try
        Return intRet
    End Function
    '----------------------------------------------------------------------
    '　ファイル別一覧のダブルクリック処理
    '----------------------------------------------------------------------
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim intRet As Integer
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Double-clicking a "<DIR>" row enters it, and a file row does nothing.
        intRet = Folder_Move(dum)
        If intRet = 1 Then
            MsgBox("FTPサーバーへ接続ができません。しばらくしてからやり直してください。", MsgBoxStyle.OkOnly, "エラー")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Close()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '----------------------------------------------------------------------
    '　ファイル別一覧の選択処理
    '----------------------------------------------------------------------
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            TextBox2.Text = ""
            TextBox3.Text = ""
            ' SelectedIndexChanged also fires when the selection is cleared. SelectedItems(0) then
            ' throws, and the empty Catch leaves both boxes blank. TextBox3 holds the delete
            ' target.
            TextBox3.Text = ListView1.SelectedItems(0).SubItems(0).Text
        Catch ex As Exception
        End Try
    End Sub
    '----------------------------------------------------------------------
    '　フォルダ作成処理
    '----------------------------------------------------------------------
    Public Function Make_Forder(ByRef dum) As Integer
        ' Sends MKD for the URL in dum. Returns 0 on success and 1 on any exception.
        Dim intRet As Integer = 0
        Dim req As FtpWebRequest
        Dim ftpres As FtpWebResponse
        Try
            req = CType(WebRequest.Create(dum), FtpWebRequest)
            'Ftpアカウント設定
            req.Credentials = New NetworkCredential(設定.TextBox2.Text, 設定.TextBox3.Text)
            req.Method = WebRequestMethods.Ftp.MakeDirectory
            ftpres = CType(req.GetResponse(), FtpWebResponse)
            ftpres.Close()
        Catch ex As Exception
            intRet = 1
        End Try
        Return intRet
    End Function
    '----------------------------------------------------------------------
    '　フォルダ作成ボタン押下時処理
    '----------------------------------------------------------------------
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim intRet As Integer
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        dum = ftp_url & "/" & TextBox1.Text & "/" & TextBox2.Text
        intRet = Make_Forder(dum)
        ' A failed MKD shows no message. Only a failed relisting closes the dialog. The relisting
        ' uses the path in TextBox1, not ftp_file.
        If intRet = 0 Then
            dum = ftp_url & "/" & TextBox1.Text
            intRet = ViewFTPListV(dum)
            If intRet = 1 Then
                MsgBox("FTPサーバーへ接続ができません。しばらくしてからやり直してください。", MsgBoxStyle.OkOnly, "エラー")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Me.Close()
            End If
        End If
        ' The name box is cleared whether or not the folder was created.
        TextBox2.Text = ""
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '----------------------------------------------------------------------
    '　フォルダ削除(サーバー)
    '----------------------------------------------------------------------
    Public Function Delete_Forder(ByRef dum) As Integer
        ' Sends RMD for the URL in dum. Returns 0 on success and 1 on any exception.
        Dim intRet As Integer = 0
        Dim req As FtpWebRequest
        Dim ftpres As FtpWebResponse
        Try
            req = CType(WebRequest.Create(dum), FtpWebRequest)
            'Ftpアカウント設定
            req.Credentials = New NetworkCredential(設定.TextBox2.Text, 設定.TextBox3.Text)
            req.Method = WebRequestMethods.Ftp.RemoveDirectory
            ftpres = CType(req.GetResponse(), FtpWebResponse)
            ftpres.Close()
        Catch ex As Exception
            intRet = 1
        End Try
        Return intRet
    End Function
    '----------------------------------------------------------------------
    '　ファイル削除(サーバー)
    '----------------------------------------------------------------------
    Public Function Delete_File(ByRef dum) As Integer
        ' Sends DELE for the URL in dum. Returns 0 on success and 1 on any exception.
        Dim intRet As Integer = 0
        Dim req As FtpWebRequest
        Dim ftpres As FtpWebResponse
        Try
            req = CType(WebRequest.Create(dum), FtpWebRequest)
            'Ftpアカウント設定
            req.Credentials = New NetworkCredential(設定.TextBox2.Text, 設定.TextBox3.Text)
            req.Method = WebRequestMethods.Ftp.DeleteFile
            ftpres = CType(req.GetResponse(), FtpWebResponse)
            ftpres.Close()
        Catch ex As Exception
            intRet = 1
        End Try
        Return intRet
    End Function
    '----------------------------------------------------------------------
    '　フォルダ削除ボタン押下処理
    '----------------------------------------------------------------------
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim intRet As Integer
        Dim Res As Object
        ' An empty name, "." and ".." are refused, so neither the current folder nor its parent
        ' can be targeted.
        If (TextBox3.Text <> "") And (TextBox3.Text <> "..") And (TextBox3.Text <> ".") Then
            Res = MsgBox(TextBox3.Text & " を削除します。本当によろしいですか？", MsgBoxStyle.YesNo, "確認")
            If Res = MsgBoxResult.Yes Then
                ' The second column decides between RMD and DELE. A name typed with no row selected
                ' is deleted as a file.
                If ListView1.SelectedItems.Count > 0 AndAlso ListView1.SelectedItems(0).SubItems(1).Text = "<DIR>" Then
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    ' The target URL is the root, then TextBox1, then the name in TextBox3 copied
                    ' from the selected row.
                    dum = ftp_url & "/" & TextBox1.Text & "/" & TextBox3.Text
                    intRet = Delete_Forder(dum)
                    If intRet = 0 Then
                        dum = ftp_url & "/" & TextBox1.Text
                        intRet = ViewFTPListV(dum)
                        If intRet = 1 Then
                            MsgBox("FTPサーバーへ接続ができません。しばらくしてからやり直してください。", MsgBoxStyle.OkOnly, "エラー")
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                            Me.Close()
                        End If
                    Else
                        ' Any RMD failure is reported with this message, which names a folder that
                        ' is not empty as the cause.
                        MsgBox("フォルダ内を空にしてから削除してください。", MsgBoxStyle.OkOnly, "エラー")
                    End If
                    TextBox3.Text = ""
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                Else
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    dum = ftp_url & "/" & TextBox1.Text & "/" & TextBox3.Text
                    intRet = Delete_File(dum)
                    ' A failed DELE shows no message and leaves the list as it was.
                    If intRet = 0 Then
                        dum = ftp_url & "/" & TextBox1.Text
                        intRet = ViewFTPListV(dum)
                        If intRet = 1 Then
                            MsgBox("FTPサーバーへ接続ができません。しばらくしてからやり直してください。", MsgBoxStyle.OkOnly, "エラー")
                            Me.Cursor = System.Windows.Forms.Cursors.Default
                            Me.Close()
                        End If
                    End If
                    TextBox3.Text = ""
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                End If
            End If
        End If
    End Sub
End Class
