' Drives フォルダ選択 through 設定's default instance against the proftpd that test.sh starts on
' LIVECAM_FTP_ROOT. Each test works in a folder of its own holding a file a.txt and a folder sub.
Public Class フォルダ選択Tests
    Implements IDisposable

    ''' <summary>
    ''' Files are made and checked through this local path, so assertions see the server's disk
    ''' rather than what the form reports.
    ''' </summary>
    Private ReadOnly root As String = Environment.GetEnvironmentVariable("LIVECAM_FTP_ROOT")
    Private ReadOnly server As String = "127.0.0.1:" & Environment.GetEnvironmentVariable("LIVECAM_FTP_PORT")
    ''' <summary>
    ''' The "N" format gives 32 hex digits with no hyphens, so the name needs no escaping in paths
    ''' or URLs and differs for each test instance.
    ''' </summary>
    Private ReadOnly folder As String = Guid.NewGuid().ToString("N")
    Private ReadOnly url As String = "ftp://" & server & "/" & folder
    ''' <summary>
    ''' The default instance outlives each test, so the constructor rewrites all four boxes and a
    ''' value set by an earlier test, such as the wrong password, cannot leak into the next one.
    ''' </summary>
    Private ReadOnly 設定 As LiveCamAID.設定 = LiveCamAID.My.Forms.設定
    Private ReadOnly f As LiveCamAID.フォルダ選択
    Private dum As Object

    Public Sub New()
        ' CreateDirectory also makes the missing parent, so this one call creates both the test
        ' folder and sub.
        Directory.CreateDirectory(Path.Combine(root, folder, "sub"))
        File.WriteAllText(Path.Combine(root, folder, "a.txt"), "a")
        設定.TextBox1.Text = server
        設定.TextBox2.Text = "livecam"
        設定.TextBox3.Text = "livecam"
        設定.TextBox4.Text = folder
        ' The settings must be filled before Show, because the first test finds the listing
        ' already present as soon as the constructor returns.
        f = LiveCamAID.My.Forms.フォルダ選択
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Checking IsDisposed avoids closing a form that was already closed during the test.
        If Not f.IsDisposed Then f.Close()
    End Sub

    Private Function Rows() As String()
        ' Files have an empty second column, so a file row ends in a trailing space, as in "a.txt
        ' ", while a folder row ends in "<DIR>".
        Return f.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text & " " & r.SubItems(1).Text).ToArray()
    End Function

    Private Sub SelectRow(name As String)
        ' First throws when no row has that name, so a missing entry fails the test here instead
        ' of at a later assertion.
        f.ListView1.Items.Cast(Of ListViewItem)().First(Function(r) r.Text = name).Selected = True
    End Sub

    <Fact>
    Public Sub OpeningListsTheSavedFolder()
        Assert.Equal({". <DIR>", ".. <DIR>", "a.txt ", "sub <DIR>"}, Rows())
        Assert.Equal(folder, f.TextBox1.Text)
        File.WriteAllText(Path.Combine(root, folder, "b c.txt"), "b")
        Assert.Equal(0, f.ViewFTPListV(url))
        Assert.Contains("b c.txt ", Rows())
        設定.TextBox3.Text = "wrong"
        ' The password is read from 設定 on each call, so the wrong one makes the same URL return 1.
        Assert.Equal(1, f.ViewFTPListV(url))
    End Sub

    <Fact>
    Public Sub MovingEntersFoldersAndGoesBackUp()
        SelectRow("sub")
        Assert.Equal(0, f.Folder_Move(dum))
        Assert.Equal(folder & "/sub", f.TextBox1.Text)
        Assert.Equal({". <DIR>", ".. <DIR>"}, Rows())
        ' Rebuilding the list clears the selection, so moving again returns 0 and the path stays
        ' the same.
        Assert.Equal(0, f.Folder_Move(dum))
        Assert.Equal(folder & "/sub", f.TextBox1.Text)
        SelectRow("..")
        Assert.Equal(0, f.Folder_Move(dum))
        Assert.Equal(folder, f.TextBox1.Text)
        SelectRow("a.txt")
        Assert.Equal(0, f.Folder_Move(dum))
        Assert.Equal(folder, f.TextBox1.Text)
        ' Choosing a file is not a move, so the path and the four rows stay unchanged.
        Assert.Equal(4, Rows().Length)
    End Sub

    <Fact>
    Public Sub SelectingARowNamesItForDeletion()
        SelectRow("a.txt")
        Assert.Equal("a.txt", f.TextBox3.Text)
    End Sub

    <Fact>
    Public Sub CreateMakesTheFolderInTheOneShown()
        f.TextBox2.Text = "new"
        f.Button3.PerformClick()
        Assert.True(Directory.Exists(Path.Combine(root, folder, "new")))
        Assert.Contains("new <DIR>", Rows())
        Assert.Equal("", f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub DeletingRemovesFilesAndOnlyEmptyFolders()
        File.WriteAllText(Path.Combine(root, folder, "sub", "b.txt"), "b")
        ' A folder that still holds a file returns 1 and is kept.
        Assert.Equal(1, f.Delete_Forder(url & "/sub"))
        Assert.True(Directory.Exists(Path.Combine(root, folder, "sub")))
        Assert.Equal(0, f.Delete_File(url & "/sub/b.txt"))
        Assert.False(File.Exists(Path.Combine(root, folder, "sub", "b.txt")))
        Assert.Equal(0, f.Delete_Forder(url & "/sub"))
        Assert.False(Directory.Exists(Path.Combine(root, folder, "sub")))
        ' A name typed with no row selected is deleted as a file; a timer answers the confirmation.
        f.TextBox3.Text = "a.txt"
        ' Button4 waits on a modal confirmation; this UI-thread timer ticks inside that wait, and
        ' the confirmation, opened last, is the final entry in OpenForms.
        Dim yes As New Timer With {.Interval = 100}
        AddHandler yes.Tick, Sub()
                                 yes.Stop()
                                 Application.OpenForms(Application.OpenForms.Count - 1).AcceptButton.PerformClick()
                             End Sub
        yes.Start()
        f.Button4.PerformClick()
        Assert.False(File.Exists(Path.Combine(root, folder, "a.txt")))
    End Sub

    <Fact>
    Public Sub DecideWritesThePathBackToTheSettings()
        SelectRow("sub")
        f.Folder_Move(dum)
        f.Button1.PerformClick()
        Assert.Equal(folder & "/sub", 設定.TextBox4.Text)
    End Sub
End Class
