Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Drives the comments window and Form1's cipher through the project's shared default Form1,
''' setting its data_dir, subdir and password the way the main window would. Each window test first
''' points data_dir at a new random temp folder, so comment files from earlier tests never mix in.
''' Saving is done by filling TextBox2 and clicking Button2, and link clicks are raised through
''' reflection. Results are checked against the comment files on disk and the text shown in
''' TextBox1.
''' </summary>
Public Class CommentsTests
    Private ReadOnly main As Form1 = Team2Manage.My.MyProject.Forms.Form1

    ' Points the main window at a fresh data folder and opens the comments window for "team1",
    ' as the Comments button does, without making it modal.
    Private Function OpenComments() As see_comments
        ' The trailing "/" is required because folder names are joined by plain concatenation, as
        ' in CommentFiles.
        main.data_dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + "/"
        main.subdir = "team1/"
        main.password = "secret"
        Dim window As New see_comments()
        window.Show()
        Return window
    End Function

    Private Sub Save(ByVal window As see_comments, ByVal comment As String)
        window.TextBox2.Text = comment
        window.Button2.PerformClick()
    End Sub

    Private Sub Click(ByVal link As LinkLabel)
        ' LinkLabel has no public way to raise LinkClicked, so its protected OnLinkClicked is
        ' invoked with the first link. Reflection wraps any exception in
        ' TargetInvocationException, which the print test relies on.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    Private Function CommentFiles() As String()
        Return Directory.GetFiles(main.data_dir + "team1/comments/", "*.txt")
    End Function

    <Fact>
    Public Sub OpeningCreatesTheTeamsFolderAndTitle()
        Using window As see_comments = OpenComments()
            Assert.True(Directory.Exists(main.data_dir + "team1/comments/"))
            Assert.Equal("Comments for team1", window.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SaveStoresTheCommentEncryptedAndShowsItDecrypted()
        Using window As see_comments = OpenComments()
            Save(window, "works well")
            Dim file As String = Assert.Single(CommentFiles())
            Assert.DoesNotContain("works well", System.IO.File.ReadAllText(file))
            Assert.EndsWith(": works well" & vbNewLine & vbNewLine, window.TextBox1.Text)

            ' The assertions expect the first click to drop the timestamp prefix and the second to
            ' bring it back.
            Click(window.LinkLabel1)
            Assert.Equal("works well" & vbNewLine & vbNewLine, window.TextBox1.Text)
            Click(window.LinkLabel1)
            Assert.EndsWith(": works well" & vbNewLine & vbNewLine, window.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HistoryKeepsTheOrderOfSavingWhateverTheFileDates()
        Using window As see_comments = OpenComments()
            Save(window, "one")
            Save(window, "two")
            Save(window, "three")
            ' Dates as after a copy: the newest comment's file looks oldest.
            Dim files As String() = CommentFiles().OrderByDescending(Function(f) f).ToArray()
            For i As Integer = 0 To files.Length - 1
                System.IO.File.SetCreationTime(files(i), New DateTime(2020, 1, 1).AddDays(i))
                System.IO.File.SetLastWriteTime(files(i), New DateTime(2020, 1, 1).AddDays(i))
            Next
            Click(window.LinkLabel1)
            ' The expected order follows the file names, as clsCompareFileInfo compares them
            ' ordinally, not the dates.
            Assert.Equal("one" & vbNewLine & vbNewLine & "two" & vbNewLine & vbNewLine & "three" & vbNewLine & vbNewLine, window.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CipherKeepsLinesInOneLineAndNeedsThePassword()
        main.password = "secret"
        Dim encrypted As String = main.SymmetricEncryption("first line" & vbNewLine & "second line")
        Assert.DoesNotContain(vbLf, encrypted)
        Assert.Equal("first line" & vbNewLine & "second line", main.SymmetricDecryption(encrypted))
        main.password = "other"
        ' A wrong key either fails padding, giving the fixed message, or yields garbled bytes;
        ' either way the plain text is absent.
        Assert.DoesNotContain("first line", main.SymmetricDecryption(encrypted))
    End Sub

    <Fact>
    Public Sub PrintWritesTheHistoryToATextFile()
        Using window As see_comments = OpenComments()
            Save(window, "print me")
            ' Snapshot of existing temp .txt files, so the printed file is found as the only new
            ' one.
            Dim before As String() = Directory.GetFiles(Path.GetTempPath(), "*.txt")
            Try
                Click(window.LinkLabel2)
            Catch ex As TargetInvocationException When TypeOf ex.InnerException Is Win32Exception
                ' Mono cannot hand the file to a text editor; the file is written before that.
            End Try
            Dim printed As String = Assert.Single(Directory.GetFiles(Path.GetTempPath(), "*.txt").Except(before))
            Dim text As String = System.IO.File.ReadAllText(printed)
            Assert.StartsWith("Comments for team1 as of " & Now.ToString("yyyy-MM-dd") & Environment.NewLine, text)
            Assert.EndsWith(window.TextBox1.Text, text)
        End Using
    End Sub
End Class
