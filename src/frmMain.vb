' Sets the last-write time of each .jpg file in a folder to the date-time found in the photo's
' EXIF property items. At load, fillwithpath fills ls1 with the folder's .jpg files, and dropping
' a folder onto lbInfo reloads it. cbStart_Click then walks the list through
' GetExifData_GetDateTime, parses the date, applies it to the file and counts successes and
' failures. Hovering over lbtrInfo enlarges the form and scrolls lbRoll with a timer.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text
Imports System.Reflection

Public Class frmMain


    ''' <summary>
    ''' Decodes the image's property items as ASCII and returns the text of item 1. Each item from 0
    ''' through 53 is appended to t2 as "index - text". On any exception it shows the message titled
    ''' with the method name and returns "". The bitmap is disposed in Finally.
    ''' </summary>
    Private Function GetExifData_GetManufacturer(Filename As String) As String
        Dim BM As Bitmap
        Dim PropItems() As PropertyItem
        Dim words As ASCIIEncoding
        Try
            If File.Exists(Filename) = True Then
                BM = New Bitmap(Filename)
                If BM Is Nothing = False Then
                    PropItems = BM.PropertyItems
                    words = New ASCIIEncoding()
                    ' Picks the item by its position in PropertyItems, not by its tag id.
                    Dim s As String = words.GetString(PropItems(1).Value)
                    For i As Integer = 0 To 53
                        t2.Text &= vbNewLine & i & " - " & words.GetString(PropItems(i).Value)
                    Next
                    Return s
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info - " & MethodBase.GetCurrentMethod().Name)
        Finally
            If BM Is Nothing = False Then BM.Dispose()
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Returns the first property value whose ASCII text contains a "dddd:dd:dd dd:dd:dd" digit
    ''' pattern. The regex is unanchored, so the match may sit anywhere in the value. Returns "" if
    ''' no value matches, the file is missing or anything throws.
    ''' </summary>
    Private Function GetExifData_GetDateTime(Filename As String) As String
        Dim BM As Bitmap
        Dim i As Integer
        Dim PropItems() As PropertyItem
        Dim words As ASCIIEncoding
        Try
            If File.Exists(Filename) = True Then
                BM = New Bitmap(Filename)
                If BM Is Nothing = False Then
                    PropItems = BM.PropertyItems
                    words = New ASCIIEncoding()
                    For i = 0 To BM.PropertyItems.Length - 1
                        Dim s As String = words.GetString(PropItems(i).Value)
                        If System.Text.RegularExpressions.Regex.IsMatch(s, "[0-9]{4}:[0-9]{2}:[0-9]{2} [0-9]{2}:[0-9]{2}:[0-9]{2}") = True Then
                            ' There is no Finally block here, so the bitmap is disposed by hand on
                            ' each return path.
                            BM.Dispose()
                            Return s
                        End If
                    Next
                    BM.Dispose()
                    Return ""
                End If
            End If
        Catch ex As Exception
        End Try
        Return ""
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Dim udaj As String = GetExifData_GetManufacturer(TextBox1.Text)
        MessageBox.Show("Hersteller: " & udaj, "Info")
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The startup list comes from the process's current directory.
        fillwithpath(My.Computer.FileSystem.CurrentDirectory)
        Me.CenterToScreen()
    End Sub
    Private Sub fillwithpath(path As String)

        ls1.Items.Clear()
        ' Only files directly in the folder are listed, not subfolders.
        For i = 0 To My.Computer.FileSystem.GetFiles(path).Count - 1
            Dim s As String = My.Computer.FileSystem.GetFiles(path).Item(i)
            ' Mid is 1-based, so it takes the last four characters. "a.JPG" (length 5) gives
            ' Mid(s, 2) = ".JPG", which is lowered to match. ".jpeg" files are skipped.
            If Mid(s, s.Length - 3).ToLower = ".jpg" Then ls1.Items.Add(s)
        Next
        lbKPrevodu.Text = ls1.Items.Count.ToString
        ' An empty folder offers only the exit button. Otherwise cbStart is shown so a run can
        ' begin.
        If ls1.Items.Count < 1 Then
            cbStart.Visible = False
            cbKonec.Visible = True
        Else
            cbStart.Visible = True
            cbKonec.Visible = False
        End If
        ' Counters are reset for each newly loaded folder.
        lbPrevedeno.Text = "0"
        lbNeprevedeno.Text = "0"
        Me.Text = "IRD - " & path
    End Sub

    Private Sub cbStart_Click(sender As Object, e As EventArgs) Handles cbStart.Click
        Dim zeit, tmp As String
        Dim result As DateTime
        Dim prevedeno As Integer = 0
        Dim neprevedeno As Integer = 0
        Dim i As Integer = 0
        cbStart.Visible = False
        ' No folder may be dropped while the list is being converted.
        lbInfo.AllowDrop = False
        pb1.Visible = True
        Me.Cursor = Cursors.WaitCursor
        pb1.Value = 0
        ' The bar is set to the zero-based index i, so the maximum is count - 1. With 10 files the
        ' maximum is 9 and the last step fills the bar.
        pb1.Maximum = ls1.Items.Count - 1
        For i = 0 To ls1.Items.Count - 1
            tmp = GetExifData_GetDateTime(ls1.Items.Item(i).ToString)
            ' An empty result means no date-like value was found or reading the file failed.
            If tmp.Length = 0 Then
                neprevedeno += 1
                lbNeprevedeno.ForeColor = Color.Red
            Else
                ' EXIF ASCII values end with a NUL terminator, which is dropped here. A
                ' 20-character value leaves the 19 characters that the format needs.
                zeit = Mid(tmp, 1, tmp.Length - 1)
                ' Text not in this exact layout counts as not converted.
                If DateTime.TryParseExact(zeit, _
                                             "yyyy:MM:dd HH:mm:ss", _
                                             Nothing, _
                                             Globalization.DateTimeStyles.None, result) Then
                    ' The parsed value has an unspecified kind, so it is applied as local time.
                    ' A photo whose date can't be set (read-only, locked) counts as not converted.
                    Try
                        File.SetLastWriteTime(ls1.Items.Item(i).ToString, result)
                        prevedeno += 1
                    Catch ex As Exception
                        neprevedeno += 1
                    End Try
                Else
                    neprevedeno += 1
                End If
            End If
            lbPrevedeno.Text = prevedeno.ToString
            lbNeprevedeno.Text = neprevedeno.ToString
            pb1.Value = i
            ' Lets the labels and progress bar repaint during the loop. Other events can also run,
            ' which is why dropping is turned off above.
            My.Application.DoEvents()
        Next
        Me.Cursor = Cursors.Default
        pb1.Visible = False
        lbInfo.AllowDrop = True
        ' cbStart stays hidden after a run. Only loading a non-empty folder through fillwithpath
        ' shows it again.
        cbKonec.Visible = True
    End Sub


    Private Sub cbKonec_Click(sender As Object, e As EventArgs) Handles cbKonec.Click
        Application.Exit()
    End Sub

    Private Sub pbCam_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub pbCam_DragOver(sender As Object, e As DragEventArgs)

    End Sub

    Private Sub pbCam_DragEnter(sender As Object, e As DragEventArgs)

    End Sub

    Private Sub pbCam_DragLeave(sender As Object, e As EventArgs)
    End Sub

    Private Sub pbCam_DragDrop(sender As Object, e As DragEventArgs)

    End Sub

    Private Sub lsFail_DragDrop(sender As Object, e As DragEventArgs) Handles lsFail.DragDrop

    End Sub

    Private Sub frmMain_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' The form shows the Link cursor for file drops, but folders are loaded only by the lbInfo
        ' drop handler.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Link
        End If
    End Sub

    Private Sub frmMain_DragLeave(sender As System.Object, e As System.EventArgs) Handles Me.DragLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lbInfo_DragEnter(sender As Object, e As DragEventArgs) Handles lbInfo.DragEnter
        ' The Link effect is set for any data. lbInfo_DragDrop does the format check.
        e.Effect = DragDropEffects.Link
    End Sub

    Private Sub tmrRoll_Tick(sender As Object, e As EventArgs) Handles tmrRoll.Tick
        ' Moves the label 5 pixels left per tick. Once its right edge passes x = 0, it restarts at
        ' the form's right edge.
        lbRoll.Left = lbRoll.Left - 5
        If lbRoll.Left + lbRoll.Width < 0 Then lbRoll.Left = Me.Width
    End Sub

    Private Sub lbtrInfo_Click(sender As Object, e As EventArgs) Handles lbtrInfo.Click
    End Sub

    Private Sub lbtrInfo_MouseEnter(sender As Object, e As EventArgs) Handles lbtrInfo.MouseEnter
        ' Grows the form by the label height plus 8 to reveal lbRoll. MouseLeave subtracts the
        ' same amount, so the height returns to where it was.
        Me.Height = Me.Height + lbRoll.Height + 8
        tmrRoll.Enabled = True
    End Sub

    Private Sub lbtrInfo_MouseLeave(sender As Object, e As EventArgs) Handles lbtrInfo.MouseLeave
        Me.Height = Me.Height - lbRoll.Height - 8
        tmrRoll.Enabled = False
    End Sub

    Private Sub lbInfo_DragDrop(sender As Object, e As DragEventArgs) Handles lbInfo.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim AryFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            ' Only the first dropped path is used, and only if it is a directory. Dropped files
            ' are ignored.
            If AryFiles.Length > 0 And My.Computer.FileSystem.DirectoryExists(AryFiles(0)) Then
                fillwithpath(AryFiles(0))
            End If
        End If
    End Sub
End Class
