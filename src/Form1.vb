' Scans a folder and all its subfolders, lists JPEG files whose width or height is at or below a
' minimum size, optionally adds every non-JPEG file, and deletes whichever list entries are
' checked. The Load handler sets a default size and passes the command line to Main, which either
' leaves the form interactive or fills the inputs and then lists, or lists and deletes before
' closing. ShowFiles resets the shared counters and list, then hands each JPEG to
' ShowImageIfSizeLessThan, which adds it checked or unchecked and updates the small or approved
' count. DeleteSelected acts on every checked entry, whether the scan checked it or the user did.
Imports System.IO

Public Class Form1
    Public Version As String = "1.0"
    Public total As Integer = 0
    Public small As Integer = 0
    Public approved As Integer = 0
    Public selection As String = "jpeg"
    Public action As String = "show"
    Public auto As Boolean = False


    ''' <summary>
    ''' args(0) is the program path, so a length of 1 means no user arguments and 5 means exactly
    ''' four. For example "-jpeg -show 200 c:\temp\test" unchecks the non-JPEG box and only lists;
    ''' any action other than "-delete" just lists.
    ''' </summary>
    Private Sub Main(ByVal args() As String)
        My.Application.DoEvents()
        If args.Length = 1 Then
            Me.Show()
            Me.Focus()
            My.Application.DoEvents()
        Else
            If args.Length <> 5 Then
                MsgBox("Syntax error!" + vbNewLine + "Please use following 4 parameters:" + vbNewLine + "-all/-jpeg -delete/-show 200 c:\temp\test")
                Me.Close()
            Else
                selection = args(1)
                action = args(2)
                tbxMinSize.Text = args(3)
                tbxfolder.Text = args(4)
                ' Any value other than "-all", including a mistyped one, leaves non-JPEG files
                ' out.
                If selection = "-all" Then
                    cbxdeletenonjpeg.CheckState = CheckState.Checked
                Else
                    cbxdeletenonjpeg.CheckState = CheckState.Unchecked
                End If
                Me.Show()
                Me.Focus()
                My.Application.DoEvents()

                If action = "-delete" Then
                    ShowFiles()
                    My.Application.DoEvents()
                    DeleteSelected()
                    Me.Close()
                Else
                    ShowFiles()
                End If
            End If
        End If
    End Sub

    Public Sub ShowImageIfSizeLessThan(ByVal Filename As String, ByVal Size As Integer)
        Dim Pic As Image
        Try
            Pic = Image.FromFile(Filename)
        Catch
            MsgBox("Kan ikke lese filen " + Filename)
            Return
        End Try
        ' Either side is enough: with Size 300, a 1920x250 image counts as small because its
        ' height is at or below 300.
        If Pic.Width <= Size Or Pic.Height <= Size Then
            CheckedListBox1.Items.Add(Filename, True)
            small = small + 1
            tbxsmall.Text = small
        Else
            CheckedListBox1.Items.Add(Filename, False)
            approved = approved + 1
            tbxapproved.Text = approved
        End If
        ' Disposing releases the file lock that Image.FromFile holds, so DeleteSelected can delete
        ' the file later.
        Pic.Dispose()
        My.Application.DoEvents()
    End Sub


    Public Sub DeleteSelected()
        Dim Selected As String
        ' Iterating a copy of the checked items keeps the loop stable if the user changes checks
        ' while DoEvents runs.
        For Each Selected In New Collections.ArrayList(CheckedListBox1.CheckedItems)
            My.Application.DoEvents()
            If File.Exists(Selected) Then
                My.Application.DoEvents()
                Try
                    File.Delete(Selected)
                Catch
                    MsgBox("Kan ikke slette filen " + Selected)
                    ' A failure stops all remaining deletions and skips the list clear, so entries
                    ' already deleted stay listed.
                    Exit Sub
                End Try
            End If
        Next
        CheckedListBox1.Items.Clear()
    End Sub

    Private Sub btnquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before Main runs so a size given on the command line overrides it.
        tbxMinSize.Text = 300
        Me.Text = Me.Text + " " + Version + " TOOLS.EXAMPLE"
        ' Main runs inside Load, so in delete mode the form closes before the user can act.
        Main(System.Environment.GetCommandLineArgs())
    End Sub

    Private Sub btngetfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngetfolder.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbxfolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btngetdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngetdata.Click
        ShowFiles()
    End Sub

    Private Sub ShowFiles()
        total = 0
        tbxtotal.Text = total
        small = 0
        tbxsmall.Text = small
        approved = 0
        tbxapproved.Text = approved
        CheckedListBox1.Items.Clear()
        Dim Size As Integer
        Try
            ' Implicit conversion throws on non-numeric text, which is caught here.
            Size = tbxMinSize.Text
        Catch
            MsgBox("Min. image size is not a number: " + tbxMinSize.Text)
            Return
        End Try
        If Not My.Computer.FileSystem.DirectoryExists(tbxfolder.Text) Then
            MsgBox("Folder not found: " + tbxfolder.Text)
            Return
        End If

        For Each foundFile As String In My.Computer.FileSystem.GetFiles(tbxfolder.Text, FileIO.SearchOption.SearchAllSubDirectories, "*.*")
            ' The ".jpg" and ".jpeg" extensions count as JPEG here; every other file takes the
            ' non-JPEG branch.
            If System.Text.RegularExpressions.Regex.IsMatch(foundFile, "\.jpe?g$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                ShowImageIfSizeLessThan(foundFile, Size)
            Else
                ' Non-JPEG files are added checked but count only toward the total.
                If cbxdeletenonjpeg.Checked Then CheckedListBox1.Items.Add(foundFile, True)
            End If
            total = total + 1
            tbxtotal.Text = total
            My.Application.DoEvents()
        Next
    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        DeleteSelected()
    End Sub

    Private Sub CheckedListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.DoubleClick
        Dim FileName As String
        ' Text is the selected entry's path, opened with the program registered for its file type.
        FileName = CheckedListBox1.Text
        If FileName <> "" Then
            System.Diagnostics.Process.Start(FileName)
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox(Me.Text)
    End Sub

End Class
