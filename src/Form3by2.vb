Imports System.IO
Public Class Form3by2
    ''' <summary>
    ''' Shared by every Form3by2 instance. During a search it briefly holds the number of .jpg files
    ''' in the folder, then ends as the number of items in the file list. Button5by2_Click counts
    ''' the list again before switching.
    ''' </summary>
    Public Shared itemCount As Integer = 0

    Private Shared _form3by2Instance As Form3by2
    ''' <summary>
    ''' Load assigns the form being loaded, so this points at the most recently loaded Form3by2 and
    ''' stays usable while that form is only hidden.
    ''' </summary>
    Public Shared Property Form3by2Instance() As Form3by2
        Get
            Return _form3by2Instance
        End Get
        Set(ByVal value As Form3by2)
            _form3by2Instance = value
        End Set
    End Property

    ''' <summary>
    ''' Set from the date pickers on each search, or copied from Form5by2 on load. It keeps Date's
    ''' default value until either happens.
    ''' </summary>
    Public startDateValue As DateTime

    Public endDateValue As DateTime

    ''' <summary>
    ''' The pickers' dates as yyyyMMdd integers. Comparing these numbers orders days the same way as
    ''' the calendar, and the time of day plays no part.
    ''' </summary>
    Public startDateNum As Integer

    Public endDateNum As Integer

    ''' <summary>
    ''' Reads and writes the public path field below, so both names hold the same folder value.
    ''' </summary>
    Public Property pathText As String
        Get
            Return path
        End Get
        Set(ByVal value As String)
            path = value
        End Set
    End Property
    Public path As String

    ''' <summary>
    ''' Holds 0 or 1. Inside this form it is written only by Button5by2_Click, the end of
    ''' ButtonDuration_Click and the to5by2Move setter.
    ''' </summary>
    Private to5by2 As Integer = 0

    ''' <summary>
    ''' Exposes the shared Integer as text. Reading formats the number, and setting converts the
    ''' text back, so a value that is not a whole number fails that conversion.
    ''' </summary>
    Public Property itemCountMove As String
        Get
            Return itemCount
        End Get
        Set(ByVal value As String)
            itemCount = value
        End Set
    End Property

    Public Property to5by2Move As Integer
        Get
            Return to5by2
        End Get
        Set(ByVal value As Integer)
            to5by2 = value
        End Set
    End Property

    ''' <summary>
    ''' These six wrap the grid's text boxes directly, so a read returns what is on screen and a
    ''' write shows at once.
    ''' </summary>
    Public Property TextBoxMain1TextMove As String
        Get
            Return TextBoxMain1.Text
        End Get
        Set(ByVal value As String)
            TextBoxMain1.Text = value
        End Set
    End Property
    Public Property TextBoxMain2TextMove As String
        Get
            Return TextBoxMain2.Text
        End Get
        Set(ByVal value As String)
            TextBoxMain2.Text = value
        End Set
    End Property
    Public Property TextBoxMain3TextMove As String
        Get
            Return TextBoxMain3.Text
        End Get
        Set(ByVal value As String)
            TextBoxMain3.Text = value
        End Set
    End Property
    Public Property TextBoxMain4TextMove As String
        Get
            Return TextBoxMain4.Text
        End Get
        Set(ByVal value As String)
            TextBoxMain4.Text = value
        End Set
    End Property
    Public Property TextBoxMain5TextMove As String
        Get
            Return TextBoxMain5.Text
        End Get
        Set(ByVal value As String)
            TextBoxMain5.Text = value
        End Set
    End Property
    Public Property TextBoxMain6TextMove As String
        Get
            Return TextBoxMain6.Text
        End Get
        Set(ByVal value As String)
            TextBoxMain6.Text = value
        End Set
    End Property
    ''' <summary>
    ''' This grid has no 7th to 10th cell. The 7th to 10th match is kept here, so that Form5by2
    ''' shows the same ten pictures after the switch back.
    ''' </summary>
    Public Property TextBoxMain7TextMove As String
    Public Property TextBoxMain8TextMove As String
    Public Property TextBoxMain9TextMove As String
    Public Property TextBoxMain10TextMove As String

    ''' <summary>
    ''' These six wrap the grid's picture boxes. Setting a path makes that box show the image there,
    ''' and ButtonDuration_Click sets an empty string to blank a cell.
    ''' </summary>
    Public Property PictureBoxMain1ImageLocationMove As String
        Get
            Return PictureBoxMain1.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain1.ImageLocation = value
        End Set
    End Property
    Public Property PictureBoxMain2ImageLocationMove As String
        Get
            Return PictureBoxMain2.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain2.ImageLocation = value
        End Set
    End Property
    Public Property PictureBoxMain3ImageLocationMove As String
        Get
            Return PictureBoxMain3.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain3.ImageLocation = value
        End Set
    End Property
    Public Property PictureBoxMain4ImageLocationMove As String
        Get
            Return PictureBoxMain4.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain4.ImageLocation = value
        End Set
    End Property
    Public Property PictureBoxMain5ImageLocationMove As String
        Get
            Return PictureBoxMain5.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain5.ImageLocation = value
        End Set
    End Property
    Public Property PictureBoxMain6ImageLocationMove As String
        Get
            Return PictureBoxMain6.ImageLocation
        End Get
        Set(ByVal value As String)
            PictureBoxMain6.ImageLocation = value
        End Set
    End Property
    ''' <summary>
    ''' Plain stored paths with no control behind them. They are filled in step with
    ''' TextBoxMain7TextMove to TextBoxMain10TextMove.
    ''' </summary>
    Public Property PictureBoxMain7ImageLocationMove As String
    Public Property PictureBoxMain8ImageLocationMove As String
    Public Property PictureBoxMain9ImageLocationMove As String
    Public Property PictureBoxMain10ImageLocationMove As String

    ''' <summary>
    ''' Has 1001 slots before the first search. Each search replaces the array with the one
    ''' Directory.GetFiles returns and then sorts it by name.
    ''' </summary>
    Public Files(1000) As String
    ''' <summary>
    ''' Full paths of the files in the chosen date range. Before any search or carry-over it holds
    ''' 1001 empty entries. After a search it holds exactly one entry per match.
    ''' </summary>
    Public SelectedFiles(1000) As String

    Private startDateString As String
    Private endDateString As String

    ''' <summary>
    ''' Takes the selection carried over from Form5by2 when its flag is above 0. Otherwise it
    ''' starts with a range from yesterday to today.
    ''' </summary>
    Private Sub Form3by2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set first, so the shared property points at this form before the rest of Load runs.
        Form3by2Instance = Me

        ' Any exception while reading Form5by2's flag becomes 0, so this form falls back to the
        ' default range. The starting value 1 is always replaced either way.
        Dim to3by2 As Integer = 1
        Try
            to3by2 = Form5by2.Form5by2Instance.to3by2Move
        Catch ex As Exception
            to3by2 = 0
        End Try

        If to3by2 > 0 Then
            ' Date's default value lies far more than 100 years back, so this test catches a start
            ' date that was never set and shows yesterday instead. The end date below gets the
            ' same test, with today as its fallback.
            If Form5by2.Form5by2Instance.startDateValue < Date.Today.AddYears(-100) Then
                DateTimePickerStart.Value = Date.Today.AddDays(-1)
            Else
                DateTimePickerStart.Value = Form5by2.Form5by2Instance.startDateValue
            End If
            If Form5by2.Form5by2Instance.endDateValue < Date.Today.AddYears(-100) Then
                DateTimePickerEnd.Value = Date.Today
            Else
                DateTimePickerEnd.Value = Form5by2.Form5by2Instance.endDateValue
            End If

            ' Kept in this form's own fields as well, because Form5by2 reads them back.
            startDateValue = Form5by2.Form5by2Instance.startDateValue
            endDateValue = Form5by2.Form5by2Instance.endDateValue
            ' Assigns the array reference, so both forms share one array until a search here
            ' builds a new one with ReDim Preserve.
            SelectedFiles = Form5by2.Form5by2Instance.SelectedFiles
            path = Form5by2.Form5by2Instance.pathText

            TextBoxPath.Text = path
            ListBoxFile.DataSource = SelectedFiles
            ' The count shown is Form5by2's value as text. It is not counted from the list bound
            ' just above.
            TextBoxCount.Text = "選択画像数：" + Form5by2.Form5by2Instance.itemCountMove

            TextBoxMain1.Text = Form5by2.Form5by2Instance.TextBoxMain1TextMove
            TextBoxMain2.Text = Form5by2.Form5by2Instance.TextBoxMain2TextMove
            TextBoxMain3.Text = Form5by2.Form5by2Instance.TextBoxMain3TextMove
            TextBoxMain4.Text = Form5by2.Form5by2Instance.TextBoxMain4TextMove
            TextBoxMain5.Text = Form5by2.Form5by2Instance.TextBoxMain5TextMove
            TextBoxMain6.Text = Form5by2.Form5by2Instance.TextBoxMain6TextMove
            TextBoxMain7TextMove = Form5by2.Form5by2Instance.TextBoxMain7TextMove
            TextBoxMain8TextMove = Form5by2.Form5by2Instance.TextBoxMain8TextMove
            TextBoxMain9TextMove = Form5by2.Form5by2Instance.TextBoxMain9TextMove
            TextBoxMain10TextMove = Form5by2.Form5by2Instance.TextBoxMain10TextMove

            PictureBoxMain1.ImageLocation = Form5by2.Form5by2Instance.PictureBoxMain1ImageLocationMove
            PictureBoxMain2.ImageLocation = Form5by2.Form5by2Instance.PictureBoxMain2ImageLocationMove
            PictureBoxMain3.ImageLocation = Form5by2.Form5by2Instance.PictureBoxMain3ImageLocationMove
            PictureBoxMain4.ImageLocation = Form5by2.Form5by2Instance.PictureBoxMain4ImageLocationMove
            PictureBoxMain5.ImageLocation = Form5by2.Form5by2Instance.PictureBoxMain5ImageLocationMove
            PictureBoxMain6.ImageLocation = Form5by2.Form5by2Instance.PictureBoxMain6ImageLocationMove
            PictureBoxMain7ImageLocationMove = Form5by2.Form5by2Instance.PictureBoxMain7ImageLocationMove
            PictureBoxMain8ImageLocationMove = Form5by2.Form5by2Instance.PictureBoxMain8ImageLocationMove
            PictureBoxMain9ImageLocationMove = Form5by2.Form5by2Instance.PictureBoxMain9ImageLocationMove
            PictureBoxMain10ImageLocationMove = Form5by2.Form5by2Instance.PictureBoxMain10ImageLocationMove
        Else
            DateTimePickerStart.Value = Date.Today.AddDays(-1)
            DateTimePickerEnd.Value = Date.Today
        End If

    End Sub

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click
        ' Application.Exit closes every open form and ends the program, including forms left
        ' hidden by a switch like the one in Button5by2_Click.
        Application.Exit()
    End Sub

    Private Sub ButtonShow_Click(sender As Object, e As EventArgs) Handles ButtonShow.Click
        '' ダイアログを表示する
        If (FolderBrowserDialogImage.ShowDialog() = DialogResult.OK) Then
            ' ButtonDuration_Click searches this field, not TextBoxPath, so the folder comes only
            ' from this dialog or from Form5by2. Cancelling the dialog keeps the previous folder.
            path = FolderBrowserDialogImage.SelectedPath
            TextBoxPath.Text = path
            Form3by2Instance.pathText = path
        End If
    End Sub

    ''' <summary>
    ''' to5by2 is 1 only when the list holds files, telling the next form whether there is a
    ''' selection to carry over.
    ''' </summary>
    Private Sub Button5by2_Click(sender As Object, e As EventArgs) Handles Button5by2.Click
        ' Counted from the list at click time, so it reflects the last search or the carried-over
        ' selection.
        itemCount = ListBoxFile.Items.Count
        If itemCount = 0 Then
            to5by2 = 0
        Else
            to5by2 = 1
        End If

        ' A new Form5by2 is created on every switch. Its Load event runs during Show, so anything
        ' it reads from this form, such as the flag, must already be set.
        Dim nextForm As New Form5by2
        nextForm.Show()

        ' Gives the new form this form's position and size so the switch happens in place. This
        ' form is then hidden, not closed, so its fields and shared instance stay readable.
        Call nextForm.SetBounds(Me.Left, Me.Top, Me.Width, Me.Height)
        Me.Hide()
    End Sub

    Private Sub PictureBoxMain1_Click(sender As Object, e As EventArgs) Handles PictureBoxMain1.Click
        ' Each click opens another FormPicture1 window. Nothing here passes it an image.
        Dim pictureForm As New FormPicture1
        pictureForm.Show()
    End Sub

    Private Sub PictureBoxMain2_Click(sender As Object, e As EventArgs) Handles PictureBoxMain2.Click
        Dim pictureForm As New FormPicture2
        pictureForm.Show()
    End Sub

    ''' <summary>
    ''' Clears all ten cells and the list first, so an empty or failed search never leaves images
    ''' from the previous range on screen, nor carries its list to the other layout.
    ''' </summary>
    Private Sub ButtonDuration_Click(sender As Object, e As EventArgs) Handles ButtonDuration.Click
        ' Number of matches found so far. It is also the next free index in SelectedFiles and
        ' chooses the grid cell.
        Dim count As Integer
        PictureBoxMain1.ImageLocation = ""
        PictureBoxMain2.ImageLocation = ""
        PictureBoxMain3.ImageLocation = ""
        PictureBoxMain4.ImageLocation = ""
        PictureBoxMain5.ImageLocation = ""
        PictureBoxMain6.ImageLocation = ""
        PictureBoxMain7ImageLocationMove = ""
        PictureBoxMain8ImageLocationMove = ""
        PictureBoxMain9ImageLocationMove = ""
        PictureBoxMain10ImageLocationMove = ""
        TextBoxMain1.Text = ""
        TextBoxMain2.Text = ""
        TextBoxMain3.Text = ""
        TextBoxMain4.Text = ""
        TextBoxMain5.Text = ""
        TextBoxMain6.Text = ""
        TextBoxMain7TextMove = ""
        TextBoxMain8TextMove = ""
        TextBoxMain9TextMove = ""
        TextBoxMain10TextMove = ""
        ListBoxFile.DataSource = Nothing
        TextBoxCount.Text = "選択画像数：0"
        ' Formatting as yyyyMMdd drops the time of day, so only the calendar day counts in the
        ' comparisons that follow.
        startDateValue = DateTimePickerStart.Value
        endDateValue = DateTimePickerEnd.Value
        startDateString = startDateValue.ToString("yyyyMMdd")
        endDateString = endDateValue.ToString("yyyyMMdd")
        startDateNum = Convert.ToInt32(startDateString)
        endDateNum = Convert.ToInt32(endDateString)

        ' Equal numbers also fail. The start must be at least one day before the end, so a
        ' single-day range is refused and nothing is listed.
        If startDateNum >= endDateNum Then
            ListBoxFile.DataSource = Nothing
            TextBoxCount.Text = "選択画像数：0"
            MessageBox.Show("開始日は終了日より前の日付を選んでください。", "入力エラー")
            Return
        End If

        ' Has indexes 0 to 1000. The check below that rejects more than 1000 files keeps every
        ' write inside this array.
        Dim sourceFiles(1000) As String
        Dim i As Integer

        ReDim Files(1000)
        Try
            ' Any exception here gives the same folder message and lists nothing, whether the path
            ' is unset, missing or unreadable.
            Files = Directory.GetFiles(path, "*.jpg")
        Catch ex As Exception
            MessageBox.Show("先にフォルダを指定してください", "入力エラー")
            Return
        End Try
        ' Directory order is not name order on every system, and the loop below relies on name
        ' order.
        Array.Sort(Files)

        itemCount = Files.Count
        If itemCount = 0 Then
            MessageBox.Show("指定フォルダに画像ファイルがありません", "入力エラー")
            Return
        End If
        ' Exactly 1000 files still pass and fill indexes 0 to 999. The limit counts every .jpg in
        ' the folder, not just those in the range.
        If itemCount > 1000 Then
            MessageBox.Show("画像ファイル数が1000枚を超えています", "入力エラー")
            Return
        End If

        For i = 0 To itemCount - 1
            ' Strips the folder and its separator to leave the bare file name.
            sourceFiles(i) = System.IO.Path.GetFileName(Files(i))

        Next

        Dim sourceFileC As String
        Dim sourceFileDt As Integer

        count = 0

        For i = 0 To itemCount - 1
            ' The first eight characters of the file name must be a yyyyMMdd date. A name too
            ' short for this, or with non-digit characters there, is skipped.
            Try
                sourceFileC = sourceFiles(i).Remove(8)
                sourceFileDt = Convert.ToInt32(sourceFileC)
            Catch ex As Exception
                Continue For
            End Try

            ' Both ends are inclusive, so a file whose name starts with the end date's digits is
            ' still listed.
            If sourceFileDt >= startDateNum And sourceFileDt <= endDateNum Then
                ' Grows the array by one per match, and Preserve keeps the earlier matches. After
                ' n matches it holds exactly n paths, in name order.
                ReDim Preserve SelectedFiles(count)
                SelectedFiles(count) = Files(i)

                ' Only the first ten matches, in name order, are kept for the grid: six are shown
                ' here, and the 7th to 10th wait for Form5by2. All matches still go into the list.
                If count < 10 Then
                    ' count 0 fills cell 1 and so on, so the fourth match (count 3) fills
                    ' TextBoxMain4 and PictureBoxMain4. Text boxes get the bare name and picture
                    ' boxes the full path.
                    Select Case count
                        Case 0
                            TextBoxMain1.Text = sourceFiles(i)
                            PictureBoxMain1.ImageLocation = Files(i)

                        Case 1
                            TextBoxMain2.Text = sourceFiles(i)
                            PictureBoxMain2.ImageLocation = Files(i)

                        Case 2
                            TextBoxMain3.Text = sourceFiles(i)
                            PictureBoxMain3.ImageLocation = Files(i)

                        Case 3
                            TextBoxMain4.Text = sourceFiles(i)
                            PictureBoxMain4.ImageLocation = Files(i)

                        Case 4
                            TextBoxMain5.Text = sourceFiles(i)
                            PictureBoxMain5.ImageLocation = Files(i)

                        Case 5
                            TextBoxMain6.Text = sourceFiles(i)
                            PictureBoxMain6.ImageLocation = Files(i)

                        Case 6
                            TextBoxMain7TextMove = sourceFiles(i)
                            PictureBoxMain7ImageLocationMove = Files(i)

                        Case 7
                            TextBoxMain8TextMove = sourceFiles(i)
                            PictureBoxMain8ImageLocationMove = Files(i)

                        Case 8
                            TextBoxMain9TextMove = sourceFiles(i)
                            PictureBoxMain9ImageLocationMove = Files(i)

                        Case 9
                            TextBoxMain10TextMove = sourceFiles(i)
                            PictureBoxMain10ImageLocationMove = Files(i)
                    End Select

                End If
                count = count + 1
            ElseIf sourceFileDt > endDateNum Then
                ' The loop stops at the first dated name past the end date, relying on the name
                ' sort to place all later dates after it. Names that failed the date parse were
                ' skipped above and never stop the loop.
                Exit For
            End If
        Next
        ' Trims the array to exactly count entries. With no match the upper bound is -1, which
        ' gives an empty array, so the list shows nothing. With 3 matches the bounds become 0 to
        ' 2.
        ReDim Preserve SelectedFiles(count - 1)
        ListBoxFile.DataSource = SelectedFiles
        itemCount = ListBoxFile.Items.Count
        ' An empty range sets the flag to 0 and leaves the label at the zero written at the start
        ' of this method. Otherwise the flag becomes 1 and the label shows the list's count.
        If itemCount = 0 Then
            to5by2 = 0
            MessageBox.Show("指定期間内の画像ファイルがありません", "入力エラー")
        Else
            to5by2 = 1
            TextBoxCount.Text = "選択画像数：" & itemCount.ToString()
        End If
    End Sub
End Class
