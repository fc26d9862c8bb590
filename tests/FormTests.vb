Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the real forms as the program joins them: Form5by2 first, the others opened by its
''' buttons. Folder and dates are set as フォルダ指定 and the date pickers would set them.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ' Twelve names in the range 2026-11-01 to 2026-11-20, in name order.
    Private Shared ReadOnly Sorted() As String = {"20261101_a.jpg", "20261102_a.jpg", "20261103_b.jpg",
        "20261105_c.jpg", "20261110_d.jpg", "20261111_e.jpg", "20261115_f.jpg", "20261116_g.jpg",
        "20261117_h.jpg", "20261118_i.jpg", "20261119_j.jpg", "20261120_k.jpg"}
    ''' <summary>
    ''' Nov1 and Nov20 equal the dates of the first and last names in Sorted, so a search over this
    ''' range matches all twelve, both ends included.
    ''' </summary>
    Private Shared ReadOnly Nov1 As New Date(2026, 11, 1)
    Private Shared ReadOnly Nov20 As New Date(2026, 11, 20)

    ''' <summary>
    ''' Each test object gets its own random folder under the temp path, so no test sees another's
    ''' files; Dispose deletes it.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' xUnit builds a new instance for each test, so both shared instance properties are cleared
    ''' here and no form left from an earlier test is read by a Load.
    ''' </summary>
    Public Sub New()
        Form5by2.Form5by2Instance = Nothing
        Form3by2.Form3by2Instance = Nothing
        Directory.CreateDirectory(folder)
        ' Written out of name order, with one name past the end, one before the start and one
        ' too short for a date.
        For Each name In {"20261130_x.jpg"}.Concat(Sorted.Reverse()).Concat({"20261025_z.jpg", "1.jpg"})
            ' A blank 16 by 12 bitmap saved as JPEG gives every name a real image file. The search
            ' only reads the names, so the content does not matter.
            Using image As New Bitmap(16, 12)
                image.Save(Path.Combine(folder, name), ImageFormat.Jpeg)
            End Using
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied into a list first, because disposing a form removes it from
        ' OpenForms while the loop would still be going through it.
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Full paths, in the form Directory.GetFiles returns them and the list box shows them.
    ''' </summary>
    Private Function Paths(names As IEnumerable(Of String)) As String()
        Return names.Select(Function(name) Path.Combine(folder, name)).ToArray()
    End Function

    ''' <summary>
    ''' Controls are found by name, so this works for either layout. For example, Captions(grid, 6)
    ''' reads TextBoxMain1 to TextBoxMain6.
    ''' </summary>
    Private Shared Function Captions(form As Form, count As Integer) As String()
        Return Enumerable.Range(1, count).Select(Function(n) form.Controls("TextBoxMain" & n).Text).ToArray()
    End Function

    Private Shared Function Listed(form As Form) As String()
        Return CType(form.Controls("ListBoxFile"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    Private Shared Sub SetRange(form As Form, folderPath As String, startDate As Date, endDate As Date)
        ' A late-bound call through CObj reaches the public path field of either form type without
        ' a cast. Nothing here makes Directory.GetFiles throw inside the search.
        CObj(form).path = folderPath
        CType(form.Controls("DateTimePickerStart"), DateTimePicker).Value = startDate
        CType(form.Controls("DateTimePickerEnd"), DateTimePicker).Value = endDate
    End Sub

    Private Sub Search(form As Form)
        ' With the files from New, the search finds 12 matches: 1.jpg is too short and is skipped,
        ' 20261025_z is before the start, and 20261130_x, last in name order, ends the loop.
        SetRange(form, folder, Nov1, Nov20)
        CType(form.Controls("ButtonDuration"), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks 期間指定 and returns the text of the message box that it opens, closed by a timer
    ''' that ticks inside the box's own loop.
    ''' </summary>
    Private Shared Function MessageOf(form As Form) As String
        Dim text As String = Nothing
        ' The message box is modal, so PerformClick does not return until it closes. This timer
        ' ticks on the UI thread inside the box's own message loop, so it can find the box and
        ' close it.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' Every message box in the search uses the caption 入力エラー.
                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = "入力エラー")
                    If box IsNot Nothing Then
                        timer.Stop()
                        ' The message text is read from a non-public field of the box form by
                        ' reflection.
                        text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                        box.Close()
                    End If
                End Sub
            timer.Start()
            CType(form.Controls("ButtonDuration"), Button).PerformClick()
        End Using
        Return text
    End Function

    Private Shared Sub ClickOn(box As PictureBox)
        ' PictureBox has no PerformClick, so its protected OnClick is invoked to raise Click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    Private Shared Function OpenFirstWindow() As Form5by2
        Dim form As New Form5by2
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub FirstWindowShowsYesterdayToTodayAndAnEmptyList()
        Dim form = OpenFirstWindow()

        Assert.Equal("病理画像ビューアー", form.Text)
        Assert.Equal(Date.Today.AddDays(-1), form.DateTimePickerStart.Value)
        Assert.Equal(Date.Today, form.DateTimePickerEnd.Value)
        Assert.Empty(Listed(form))
    End Sub

    <Fact>
    Public Sub PeriodSearchListsMatchesInNameOrderAndFillsTenCells()
        Dim form = OpenFirstWindow()
        Search(form)

        ' The listed paths come out in name order even though the files were written in reverse.
        Assert.Equal(Paths(Sorted), Listed(form))
        Assert.Equal("選択画像数：12", form.TextBoxCount.Text)
        ' Twelve files match, but only the first ten fill cells.
        Assert.Equal(Sorted.Take(10), Captions(form, 10))
        Assert.Equal(Path.Combine(folder, Sorted(9)), form.PictureBoxMain10.ImageLocation)
    End Sub

    Private Sub CheckSearchErrors(form As Form)
        ' With start equal to end, the range is rejected before the folder is read, so a Nothing
        ' path is never reached.
        SetRange(form, Nothing, Nov1, Nov1)
        Assert.Equal("開始日は終了日より前の日付を選んでください。", MessageOf(form))
        Assert.Equal("選択画像数：0", form.Controls("TextBoxCount").Text)

        SetRange(form, Nothing, Nov1, Nov20)
        Assert.Equal("先にフォルダを指定してください", MessageOf(form))

        ' All file dates fall before 20261201, so nothing matches. The loop runs to its end, and
        ' the ReDim to -1 leaves the list empty.
        SetRange(form, folder, New Date(2026, 12, 1), New Date(2026, 12, 31))
        Assert.Equal("指定期間内の画像ファイルがありません", MessageOf(form))
        Assert.Empty(Listed(form))
    End Sub

    <Fact>
    Public Sub PeriodSearchErrorsEndInTheirMessagesInBothLayouts()
        Dim form = OpenFirstWindow()
        CheckSearchErrors(form)

        ' Button3by2 opens Form3by2, whose Load sets Form3by2Instance, so the same checks then run
        ' on the 3 by 2 layout.
        form.Button3by2.PerformClick()
        CheckSearchErrors(Form3by2.Form3by2Instance)
    End Sub

    <Fact>
    Public Sub ThreeByTwoTakesTheSelectionInPlace()
        Dim form = OpenFirstWindow()
        Search(form)
        ' Bounds are set before the switch so the new form can be checked for taking the same
        ' position and size.
        form.SetBounds(40, 30, 900, 700)
        form.Button3by2.PerformClick()
        Dim grid = Form3by2.Form3by2Instance

        Assert.False(form.Visible)
        Assert.Equal(form.Bounds, grid.Bounds)
        Assert.Equal(Nov1, grid.DateTimePickerStart.Value)
        Assert.Equal(Nov20, grid.DateTimePickerEnd.Value)
        Assert.Equal(Paths(Sorted), Listed(grid))
        Assert.Equal("選択画像数：12", grid.TextBoxCount.Text)
        Assert.Equal(Sorted.Take(6), Captions(grid, 6))
        Assert.Equal(Path.Combine(folder, Sorted(5)), grid.PictureBoxMain6.ImageLocation)
    End Sub

    <Fact>
    Public Sub ThreeByTwoSearchFillsSixCellsAndFiveByTwoShowsTen()
        ' No search is done before switching, so the grid is expected to start with the default
        ' range.
        OpenFirstWindow().Button3by2.PerformClick()
        Dim grid = Form3by2.Form3by2Instance
        Assert.Equal(Date.Today.AddDays(-1), grid.DateTimePickerStart.Value)

        Search(grid)
        Assert.Equal(Sorted.Take(6), Captions(grid, 6))
        Assert.Equal("選択画像数：12", grid.TextBoxCount.Text)

        ' Cells 7 to 10 exist only in Form5by2. This checks that the matches Form3by2 kept in its
        ' properties reach those cells.
        grid.Button5by2.PerformClick()
        Dim form = Form5by2.Form5by2Instance
        Assert.Equal(Sorted.Take(10), Captions(form, 10))
        Assert.Equal(Path.Combine(folder, Sorted(9)), form.PictureBoxMain10.ImageLocation)
    End Sub

    <Fact>
    Public Sub SwitchingTwiceEachWayKeepsDatesListAndTenCells()
        Dim form = OpenFirstWindow()
        Search(form)

        ' Each pass creates new forms, so form is moved on to the newest Form5by2Instance.
        For i = 1 To 2
            form.Button3by2.PerformClick()
            Form3by2.Form3by2Instance.Button5by2.PerformClick()
            form = Form5by2.Form5by2Instance
        Next

        Assert.Equal(Nov1, form.DateTimePickerStart.Value)
        Assert.Equal(Nov20, form.DateTimePickerEnd.Value)
        Assert.Equal(Paths(Sorted), Listed(form))
        Assert.Equal("選択画像数：12", form.TextBoxCount.Text)
        Assert.Equal(Sorted.Take(10), Captions(form, 10))
        Assert.Equal(Path.Combine(folder, Sorted(9)), form.PictureBoxMain10.ImageLocation)
    End Sub

    <Fact>
    Public Sub ClickOnPictureOneOrTwoOpensItEnlargedUntilClicked()
        Dim form = OpenFirstWindow()
        Search(form)
        form.Button3by2.PerformClick()
        Dim grid = Form3by2.Form3by2Instance

        ClickOn(grid.PictureBoxMain1)
        ' Single also asserts that exactly one enlarged window is open.
        Dim picture1 = Application.OpenForms.OfType(Of FormPicture1)().Single()
        Assert.Equal(Path.Combine(folder, Sorted(0)), picture1.PictureBoxMain1.ImageLocation)
        Assert.Equal(PictureBoxSizeMode.Zoom, picture1.PictureBoxMain1.SizeMode)
        ' Clicking the enlarged picture is expected to dispose its window.
        ClickOn(picture1.PictureBoxMain1)
        Assert.True(picture1.IsDisposed)

        ClickOn(grid.PictureBoxMain2)
        Dim picture2 = Application.OpenForms.OfType(Of FormPicture2)().Single()
        Assert.Equal(Path.Combine(folder, Sorted(1)), picture2.PictureBoxMain2.ImageLocation)
        ClickOn(picture2.PictureBoxMain2)
        Assert.True(picture2.IsDisposed)
    End Sub
End Class
