Imports EditEvents

''' <summary>
''' Exercises the event editor form through its controls against a real Events folder beside the
''' program's assembly. Each test gets a fresh form over an emptied folder, because the constructor
''' deletes the folder before the form is built and the form creates it again. Pick selects a
''' 1-based calendar, month and day by setting the matching combo box indices. Save fills the text
''' and flags and clicks Save, and IndexRows reads the EventsDate.jcl index back for checking.
''' Dialogs opened by a click are answered through the Ui module, so tests count the messages shown
''' instead of blocking on them.
''' </summary>
Public Class EditEventsTests
    Implements IDisposable

    Private ReadOnly EventsFolder As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Events")
    Private ReadOnly Editor As frmMain

    Public Sub New()
        ' Deleting before the form is built makes every test start with no saved events; the first
        ' test shows that building the form creates the folder again.
        If Directory.Exists(EventsFolder) Then Directory.Delete(EventsFolder, True)
        Editor = New frmMain()
        Editor.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Editor.Dispose()
    End Sub

    ''' <summary>
    ''' Values are 1-based like the stored rows, while combo indices are 0-based, so day 14 becomes
    ''' index 13.
    ''' </summary>
    Private Sub Pick(ByVal form As frmMain, ByVal calendar As Integer, ByVal month As Integer, ByVal day As Integer)
        form.cmbCalType.SelectedIndex = calendar - 1
        form.cmbMonth.SelectedIndex = month - 1
        form.cmbDay.SelectedIndex = day - 1
    End Sub

    Private Sub Save(ByVal calendar As Integer, ByVal month As Integer, ByVal day As Integer, ByVal text As String, Optional ByVal holiday As Boolean = False, Optional ByVal notShow As Boolean = False)
        Pick(Editor, calendar, month, day)
        Editor.txtEventText.Text = text
        Editor.chkHoliday.Checked = holiday
        Editor.chkShowInCal.Checked = notShow
        ' An empty result means saving showed no message; the OK reply only keeps an unexpected
        ' box from blocking the test.
        Assert.Empty(Answering(Reply(DialogResult.OK), Sub() Editor.btnSave.PerformClick()))
    End Sub

    ''' <summary>
    ''' Each row reads calendar,month,day,holiday,notShow, as the assertions below spell out.
    ''' </summary>
    Private Function IndexRows() As String()
        Return File.ReadAllLines(Path.Combine(EventsFolder, "EventsDate.jcl"))
    End Function

    Private Sub AssertShown(ByVal form As frmMain, ByVal text As String, ByVal holiday As Boolean, ByVal notShow As Boolean)
        Assert.Equal(text, form.txtEventText.Text)
        Assert.Equal(holiday, form.chkHoliday.Checked)
        Assert.Equal(notShow, form.chkShowInCal.Checked)
    End Sub

    <Fact>
    Public Sub StartsOnDayOneOfTheFirstMonthOfTheNationalCalendar()
        Assert.Equal(0, Editor.cmbCalType.SelectedIndex)
        Assert.Equal("فروردین", Editor.cmbMonth.Text)
        Assert.Equal("1", Editor.cmbDay.Text)
        Assert.True(Directory.Exists(EventsFolder))
    End Sub

    <Fact>
    Public Sub EachCalendarTypeListsItsOwnMonthNames()
        Dim months As New Dictionary(Of Integer, String()) From {
            {1, {"محرم", "ذولحجة"}}, {2, {"ژانویه", "دسامبر"}}, {3, {"فروردین", "اسفند"}}, {0, {"فروردین", "اسفند"}}}
        For Each calendar In months
            ' Keys here are combo indices, not 1-based values, and indices 0 and 3 list the same
            ' months.
            Editor.cmbCalType.SelectedIndex = calendar.Key
            Assert.Equal(12, Editor.cmbMonth.Items.Count)
            Assert.Equal(calendar.Value(0), Editor.cmbMonth.Text)
            Assert.Equal(calendar.Value(1), Editor.cmbMonth.Items(11))
        Next
    End Sub

    <Fact>
    Public Sub ChoosingADateShowsItsEventOrNothing()
        Save(1, 7, 14, "Mehregan", holiday:=True)
        Save(2, 1, 10, "Ashura", notShow:=True)

        Pick(Editor, 1, 7, 15)
        AssertShown(Editor, "", False, False)
        Pick(Editor, 1, 7, 14)
        AssertShown(Editor, "Mehregan", True, False)
        ' The same month and day under another calendar shows nothing, so events are keyed by
        ' calendar too.
        Pick(Editor, 2, 7, 14)
        AssertShown(Editor, "", False, False)
        Pick(Editor, 2, 1, 10)
        AssertShown(Editor, "Ashura", False, True)
    End Sub

    <Fact>
    Public Sub SaveWritesTheTextAndOneIndexRowPerDateInNumericOrder()
        Save(2, 1, 1, "lunar")
        Save(1, 12, 1, "month twelve")
        Save(1, 1, 10, "day ten")
        Save(1, 2, 1, "month two")
        Save(1, 1, 2, "day two", holiday:=True)
        ' Rows sort numerically by calendar, then month, then day: 1,1,2 precedes 1,1,10 and 1,2,1
        ' precedes 1,12,1, where plain text order would reverse both. Each date's text goes to its
        ' own file named calendar,month,day.
        Assert.Equal({"1,1,2,True,False", "1,1,10,False,False", "1,2,1,False,False", "1,12,1,False,False", "2,1,1,False,False"}, IndexRows())
        Assert.Equal("day ten", File.ReadAllText(Path.Combine(EventsFolder, "1,1,10.jcl")))

        ' Saving a date that already has an event replaces its row and its text file instead of
        ' adding a second row.
        Save(1, 1, 10, "day ten again", notShow:=True)
        Assert.Equal({"1,1,2,True,False", "1,1,10,False,True", "1,2,1,False,False", "1,12,1,False,False", "2,1,1,False,False"}, IndexRows())
        Assert.Equal("day ten again", File.ReadAllText(Path.Combine(EventsFolder, "1,1,10.jcl")))
    End Sub

    <Fact>
    Public Sub SaveOfABlankTextShowsTheMessageAndWritesNothing()
        ' Text made only of spaces counts as blank, so one message is expected and no file
        ' appears.
        Editor.txtEventText.Text = "   "
        Assert.Single(Answering(Reply(DialogResult.OK), Sub() Editor.btnSave.PerformClick()))
        Assert.Empty(Directory.GetFiles(EventsFolder))
    End Sub

    <Fact>
    Public Sub DeleteAnsweredNoKeepsTheEventAndYesRemovesIt()
        Save(1, 1, 5, "stays")
        Save(1, 1, 6, "goes")

        ' The form still shows 1,1,6 from the last Save, so Delete targets that date; answering No
        ' leaves both rows and the text.
        Assert.Single(Answering(Reply(DialogResult.No), Sub() Editor.btnDelete.PerformClick()))
        Assert.Equal("goes", Editor.txtEventText.Text)
        Assert.Equal({"1,1,5,False,False", "1,1,6,False,False"}, IndexRows())

        Assert.Single(Answering(Reply(DialogResult.Yes), Sub() Editor.btnDelete.PerformClick()))
        Assert.Equal("", Editor.txtEventText.Text)
        Assert.Equal({"1,1,5,False,False"}, IndexRows())
        Assert.False(File.Exists(Path.Combine(EventsFolder, "1,1,6.jcl")))
        Assert.True(File.Exists(Path.Combine(EventsFolder, "1,1,5.jcl")))
    End Sub

    <Fact>
    Public Sub StartOverSavedEventsShowsThemAndTheLastRowOfADateWins()
        ' Two rows exist for 1,7,14, and the later one, with both flags set, must win when the
        ' form loads them.
        File.WriteAllLines(Path.Combine(EventsFolder, "EventsDate.jcl"), {"1,7,14,False,False", "3,12,25,True,False", "1,7,14,True,True"})
        File.WriteAllText(Path.Combine(EventsFolder, "1,7,14.jcl"), "Mehregan")

        ' A second form loads what is already on disk, unlike the shared Editor, which started on
        ' an empty folder.
        Using restarted As New frmMain()
            restarted.Show()
            Pick(restarted, 1, 7, 14)
            AssertShown(restarted, "Mehregan", True, True)
            ' A row whose text file is missing still shows its flags.
            Pick(restarted, 3, 12, 25)
            AssertShown(restarted, "", True, False)
        End Using
    End Sub
End Class
