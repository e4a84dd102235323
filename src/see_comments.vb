' Keeps comments for the current subfolder as encrypted text files, one file per comment, in a
' comments folder under Form1.data_dir. Saving a comment writes a new file named by the current
' tick count and then rebuilds the history view. show_history reads every .txt file in that
' folder, decrypts it with Form1.SymmetricDecryption and joins the results in TextBox1. Saving and
' viewing both need Form1.password to be set first.
Imports System.IO

Public Class see_comments
    ''' <summary>
    ''' When True, each history entry starts with its file's creation time. LinkLabel1 flips this
    ''' flag.
    ''' </summary>
    Dim tm As Boolean = True
    Public comments_dir As String = "comments/"
    Private Sub see_comments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox2.Focus()
        TextBox2.Text = ""
        TextBox1.Text = ""
        Form1.md(Form1.data_dir + Form1.subdir + comments_dir)
        show_history()
        ' Drops the last character of subdir, which is expected to be a trailing separator. For
        ' example, "work/" becomes "work". An empty subdir would make Substring throw.
        Me.Text = "Comments for " + Form1.subdir.Substring(0, Len(Form1.subdir) - 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A string comparison with "" is True for any non-empty text, so whitespace-only comments
        ' still pass.
        If TextBox2.Text > "" Then
            If Form1.password > "" Then
                ' Now.Ticks gives a different file name for each save.
                Dim sw As StreamWriter = New StreamWriter(Form1.data_dir + Form1.subdir + comments_dir + Now.Ticks.ToString + ".txt")
                sw.Write(Form1.SymmetricEncryption(TextBox2.Text))
                sw.Close()
                show_history()
            Else
                If MsgBox("Data is encrypted and stored and so a password has to be set first, Set password?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Form1.set_pass()
                    ' This re-runs the whole save. If the password is still empty, the user is
                    ' asked again.
                    Button2_Click(sender, e)
                Else
                    MsgBox("Data not saved")
                End If
            End If
        Else
            MsgBox("Please enter a comment")
        End If
    End Sub
    Public Sub show_history()
        Dim tx As String = ""
        Dim dir As DirectoryInfo = New DirectoryInfo(Form1.data_dir + Form1.subdir + comments_dir)
        Dim fi As FileInfo() = dir.GetFiles("*.txt")
        If fi.Count > 0 Then
            If Form1.password > "" Then

                ' Sorting with clsCompareFileInfo fixes the display order before the texts are
                ' joined.
                Array.Sort(fi, New clsCompareFileInfo)
                For Each file As FileInfo In fi
                    Dim fs As FileStream = New FileStream(file.FullName, FileMode.Open, FileAccess.Read)
                    Dim br As StreamReader = New StreamReader(fs)
                    br.BaseStream.Seek(0, SeekOrigin.Begin)
                    ' Only the first line of each file is decrypted. Any text after a line break
                    ' in the stored file is not shown.
                    If tm Then tx = tx + file.CreationTime & ": " & Form1.SymmetricDecryption(br.ReadLine) & vbNewLine & vbNewLine Else tx = tx + Form1.SymmetricDecryption(br.ReadLine) & vbNewLine & vbNewLine
                    br.Close()
                    fs.Close()
                Next
                TextBox1.Text = tx
            Else
                MsgBox("Data is encrypted and stored but password to decrypt is missing, Data cannot be read")
            End If
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If tm Then tm = False Else tm = True
        show_history()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim WriteFile As System.String = System.IO.Path.GetTempFileName
        ' Swaps the temp name's extension for .txt so Process.Start opens the file with the
        ' program linked to text files.
        WriteFile = WriteFile.Substring(0, InStrRev(WriteFile, ".") - 1) & ".txt"
        Dim sw As StreamWriter = New StreamWriter(WriteFile)
        sw.WriteLine("Comments for " & Form1.subdir.Substring(0, Len(Form1.subdir) - 1) & " as of " & Now.ToString("yyyy-MM-dd"))
        sw.WriteLine()
        sw.Write(TextBox1.Text)
        sw.Close()
        Process.Start(WriteFile)
    End Sub
End Class
