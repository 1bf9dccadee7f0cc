Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports IDR
Imports Xunit

' Drives frmMain as the program shows it; the tests of one class run one after another.
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each test class instance gets its own folder under the temp path with a random name, so
    ''' photos from different tests never mix.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private form As frmMain

    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        ' Open makes the folder the current directory, so the current directory is moved out of it
        ' before the folder and everything copied into it are deleted.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(dir, True)
    End Sub

    ' Copies a photo of tests/data into the test's folder (or a subfolder of it).
    Private Function Photo(name As String, source As String) As String
        ' The name may include a subfolder, for example Path.Combine("other", "c.jpg"), and the
        ' next line creates that subfolder first.
        Dim target As String = Path.Combine(dir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        ' Source photos are read from the data folder next to the test assembly's output.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", source), target)
        Return target
    End Function

    ' Shows frmMain with the current directory set to folder, as the program starts it.
    Private Function Open(folder As String) As frmMain
        ' Only one form is kept at a time: opening a second folder disposes the first form, and
        ' Dispose cleans up the last one.
        If form IsNot Nothing Then form.Dispose()
        Environment.CurrentDirectory = folder
        form = New frmMain()
        form.Show()
        Return form
    End Function

    ' Raises a control's or component's event through its protected On... method.
    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' The On... methods are protected, so they are found by name through reflection, and e is
        ' passed as their only argument.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub StartListsTheJpgsOfTheCurrentFolder()
        ' Only the two .jpg files should be listed. The extension matches regardless of case
        ' (b.JPG), while .jpeg and .txt files are left out.
        Photo("a.jpg", "dated.jpg")
        Photo("b.JPG", "undated.jpg")
        File.WriteAllText(Path.Combine(dir, "notes.txt"), "x")
        Photo("a.jpeg", "dated.jpg")
        Dim f As frmMain = Open(dir)
        ' The list holds full paths, so only file names are compared, sorted to ignore listing
        ' order.
        Assert.Equal({"a.jpg", "b.JPG"}, f.ls1.Items.Cast(Of String).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s).ToArray())
        Assert.Equal("2", f.lbKPrevodu.Text)
        Assert.Equal("IRD - " & dir, f.Text)
        Assert.True(f.cbStart.Visible)
        Assert.False(f.cbKonec.Visible)

        Directory.CreateDirectory(Path.Combine(dir, "empty"))
        f = Open(Path.Combine(dir, "empty"))
        Assert.Equal("0", f.lbKPrevodu.Text)
        Assert.False(f.cbStart.Visible)
        Assert.True(f.cbKonec.Visible)
    End Sub

    <Fact>
    Public Sub AFolderDroppedOnTheBoxIsListed()
        Dim other As String = Path.GetDirectoryName(Photo(Path.Combine("other", "c.jpg"), "dated.jpg"))
        Dim notAFolder As String = Photo("d.jpg", "dated.jpg")
        Dim f As frmMain = Open(dir)
        ' Builds a drop that carries a single path in FileDrop format, with no key state and
        ' position 0,0.
        Dim drop = Sub(p As String) Raise(f.lbInfo, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {p}), 0, 0, 0, DragDropEffects.Link, DragDropEffects.Link))

        ' Dropping a file rather than a folder leaves the title, and so the listed folder,
        ' unchanged.
        drop(notAFolder)
        Assert.Equal("IRD - " & dir, f.Text)

        drop(other)
        Assert.Equal("IRD - " & other, f.Text)
        Assert.Equal(Path.Combine(other, "c.jpg"), f.ls1.Items(0))
        Assert.Equal("1", f.lbKPrevodu.Text)
    End Sub

    <Fact>
    Public Sub StartSetsTheModificationDateToTheExifDate()
        Dim dated As String = Photo("dated.jpg", "dated.jpg")
        Dim undated As String = Photo("undated.jpg", "undated.jpg")
        Dim before As DateTime = File.GetLastWriteTime(undated)
        ' A dated photo whose date can't be changed: immutable, as a locked or read-only file.
        Dim locked As String = Photo("locked.jpg", "dated.jpg")
        ' chattr +i makes the file immutable. The Finally block clears the flag even if the click
        ' throws, so Dispose can delete the folder.
        Process.Start("chattr", "+i " & locked).WaitForExit()
        Dim f As frmMain = Open(dir)
        Try
            f.cbStart.PerformClick()
        Finally
            Process.Start("chattr", "-i " & locked).WaitForExit()
        End Try
        Assert.Equal(New DateTime(2001, 2, 3, 4, 5, 6, DateTimeKind.Local), File.GetLastWriteTime(dated))
        Assert.Equal(before, File.GetLastWriteTime(undated))
        ' One photo changed. Two did not: the undated one and the locked one.
        Assert.Equal("1", f.lbPrevedeno.Text)
        Assert.Equal("2", f.lbNeprevedeno.Text)
        Assert.Equal(Cursors.Default, f.Cursor)
        Assert.Equal(Color.Red, f.lbNeprevedeno.ForeColor)
        Assert.False(f.cbStart.Visible)
        Assert.True(f.cbKonec.Visible)
    End Sub

    <Fact>
    Public Sub KonecEndsTheProgram()
        Dim f As frmMain = Open(dir)
        f.cbKonec.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ThePointerOverIScrollsTheInfoLine()
        Dim f As frmMain = Open(dir)
        Dim height As Integer = f.Height
        Raise(f.lbtrInfo, "OnMouseEnter", EventArgs.Empty)
        ' Entering the label grows the form by the rolling line's height plus 8 and starts the
        ' timer.
        Assert.Equal(height + f.lbRoll.Height + 8, f.Height)
        Assert.True(f.tmrRoll.Enabled)

        Dim left As Integer = f.lbRoll.Left
        Raise(f.tmrRoll, "OnTick", EventArgs.Empty)
        Assert.Equal(left - 5, f.lbRoll.Left)
        ' With Left = 4 - Width, one more step of 5 gives a right edge of -1, fully off the left
        ' side. The line then wraps to the form's right edge, at Left = f.Width.
        f.lbRoll.Left = 4 - f.lbRoll.Width
        Raise(f.tmrRoll, "OnTick", EventArgs.Empty)
        Assert.Equal(f.Width, f.lbRoll.Left)

        ' Leaving restores the original height and stops the timer.
        Raise(f.lbtrInfo, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal(height, f.Height)
        Assert.False(f.tmrRoll.Enabled)
    End Sub
End Class
