Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Drives a Form1 that is not shown, since Form1_Load would read the test host's own command
''' line, and runs the built program as a process for its command line.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own instance under xUnit, so each test works on a fresh random temp
    ''' folder that Dispose deletes recursively.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' Fixture: with a size of 300, wide.jpg (height 300) and tall.JPG (width 100) have a side at
    ''' most 300, while big.jpg and large.jpeg (400 by 400) do not; notes.txt is the one non-JPEG
    ''' file, and tall.JPG sits in a subfolder with an upper-case extension.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "sub"))
        MakeJpeg(Path.Combine(Folder, "wide.jpg"), 640, 300)
        MakeJpeg(Path.Combine(Folder, "big.jpg"), 400, 400)
        MakeJpeg(Path.Combine(Folder, "sub", "tall.JPG"), 100, 500)
        MakeJpeg(Path.Combine(Folder, "large.jpeg"), 400, 400)
        File.WriteAllText(Path.Combine(Folder, "notes.txt"), "not an image")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    Private Shared Sub MakeJpeg(ByVal fileName As String, ByVal width As Integer, ByVal height As Integer)
        ' A blank bitmap is enough because only the pixel dimensions are checked.
        Using picture As New Bitmap(width, height)
            picture.Save(fileName, Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    ''' <summary>
    ''' Invokes the protected On&lt;Event&gt; method through reflection, so the form's handlers run
    ''' without the form being shown or clicked.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal onEvent As String)
        GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Reduces paths to bare file names, sorted ordinally and comma-joined, so assertions do not
    ''' depend on listing order.
    ''' </summary>
    Private Shared Function Names(ByVal paths As IEnumerable) As String
        Dim list As New List(Of String)
        For Each item As Object In paths
            list.Add(Path.GetFileName(item.ToString()))
        Next
        list.Sort(StringComparer.Ordinal)
        Return String.Join(",", list)
    End Function

    ''' <summary>
    ''' Runs an action that shows a message box over the form, closes the box and returns its text.
    ''' </summary>
    Private Shared Function BoxShownBy(ByVal form As Form1, ByVal action As Action) As String
        Dim shown As String = Nothing
        ' This Windows Forms timer's Tick is delivered by the message loop the modal box runs, so
        ' it can close the box while action is still blocked.
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        If box IsNot form Then
                            ' Any open form other than the one under test is taken as the box, and
                            ' its text is read from the non-public msgbox_text field; if no box
                            ' opens, the function returns Nothing.
                            shown = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                            box.Close()
                            Exit For
                        End If
                    Next
                End Sub
            closer.Start()
            action()
        End Using
        Return shown
    End Function

    Private Function FilesLeft() As String
        Return Names(Directory.GetFiles(Folder, "*", SearchOption.AllDirectories))
    End Function

    Private Function ScannedForm(ByVal nonJpeg As Boolean) As Form1
        Dim form As New Form1
        form.tbxMinSize.Text = "300"
        form.tbxfolder.Text = Folder
        form.cbxdeletenonjpeg.Checked = nonJpeg
        Raise(form.btngetdata, "OnClick")
        Return form
    End Function

    <Fact>
    Public Sub SelectFilesChecksJpegsWithASideAtMostTheSize()
        Dim form = ScannedForm(False)
        ' All four JPEGs are listed, whatever their extension case and including the subfolder;
        ' tbxtotal counts notes.txt too, giving 5.
        Assert.Equal("big.jpg,large.jpeg,tall.JPG,wide.jpg", Names(form.CheckedListBox1.Items))
        Assert.Equal("tall.JPG,wide.jpg", Names(form.CheckedListBox1.CheckedItems))
        Assert.Equal({"5", "2", "2"}, {form.tbxtotal.Text, form.tbxsmall.Text, form.tbxapproved.Text})

        ' With non-JPEG deletion on, notes.txt is listed and checked as well.
        form = ScannedForm(True)
        Assert.Equal("big.jpg,large.jpeg,notes.txt,tall.JPG,wide.jpg", Names(form.CheckedListBox1.Items))
        Assert.Equal("notes.txt,tall.JPG,wide.jpg", Names(form.CheckedListBox1.CheckedItems))
        Assert.Equal("5", form.tbxtotal.Text)

        ' An invalid size shows a message and leaves the list empty.
        form.tbxMinSize.Text = "abc"
        Assert.Equal("Min. image size is not a number: abc", BoxShownBy(form, Sub() Raise(form.btngetdata, "OnClick")))
        Assert.Equal(0, form.CheckedListBox1.Items.Count)

        form = ScannedForm(False)
        form.tbxfolder.Text = ""
        ' The empty folder name appears as an empty path at the end of the message.
        Assert.Equal("Folder not found: ", BoxShownBy(form, Sub() Raise(form.btngetdata, "OnClick")))
        Assert.Equal(0, form.CheckedListBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub DeleteSelectedDeletesOnlyCheckedFiles()
        Dim form = ScannedForm(False)
        ' Deleting removes the checked tall.JPG and wide.jpg and clears the list.
        Raise(form.btndelete, "OnClick")
        Assert.Equal(0, form.CheckedListBox1.Items.Count)
        Assert.Equal("big.jpg,large.jpeg,notes.txt", FilesLeft())
    End Sub

    <Theory>
    <InlineData("-jpeg", "big.jpg,large.jpeg,notes.txt")>
    <InlineData("-all", "big.jpg,large.jpeg")>
    Public Sub CommandLineDeletesAndExits(ByVal selection As String, ByVal kept As String)
        ' Runs the built program from the test output folder; -jpeg spares notes.txt, while -all
        ' deletes it too.
        Dim program = Process.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ThumbnailRemover.exe"), selection + " -delete 300 """ + Folder + """")
        Assert.True(program.WaitForExit(60000))
        Assert.Equal(kept, FilesLeft())
    End Sub

    <Fact>
    Public Sub DoubleClickWithNoItemSelectedDoesNothing()
        Dim form = ScannedForm(False)
        Raise(form.CheckedListBox1, "OnDoubleClick")
        Assert.Equal(-1, form.CheckedListBox1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub AboutShowsTheWindowTitle()
        Dim form As New Form1
        ' The About box is expected to show the window title as its text.
        Assert.Equal(form.Text, BoxShownBy(form, AddressOf form.AboutToolStripMenuItem.PerformClick))
    End Sub
End Class
