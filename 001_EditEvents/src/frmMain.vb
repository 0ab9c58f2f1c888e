' Edits calendar events stored in an Events folder beside the application. An index file,
' EventsDate.jcl, holds one line per day: calendar type, month, day, holiday flag and show flag.
' Each day's text lives in its own .jcl file named by that same key. LoadEventsList reads the
' index into EventsData and a three-level tree, and SaveEventsList rewrites the index from that
' tree. The combo box handlers cascade into LoadAnEvent, while saving and deleting change the
' files and then re-run load and save so the index keeps one line per key.
Imports System
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Public Class frmMain
    ''' <summary>
    ''' Flags of one index line, keyed by its "type,month,day" text.
    ''' </summary>
    Private Structure EventRecord
        Dim strKey As String
        Dim Isholiday As Boolean
        Dim NotShow As Boolean
    End Structure

    ''' <summary>
    ''' Holds EventRecord values keyed by strKey, for example "1,3,10", so that flags can be looked
    ''' up by the current selection.
    ''' </summary>
    Private EventsData As New Collection

    ''' <summary>
    ''' Becomes the Events folder path with a trailing backslash once frmMain_Load has run.
    ''' </summary>
    Private strPath As String = My.Application.Info.DirectoryPath

    Private strEventsDatePath As String

    ''' <summary>
    ''' If the index file is missing, this exits before clearing anything, so the tree and
    ''' EventsData keep their previous contents.
    ''' </summary>
    Private Sub LoadEventsList()
        'Loading events date from EventsDate.jcl file
        'Please See file format description in documentation

        If Not My.Computer.FileSystem.FileExists(strEventsDatePath) Then Exit Sub
        TreeViewFile.Nodes.Clear()
        EventsData.Clear()

        Dim MyReader As _
            New Microsoft.VisualBasic.FileIO.TextFieldParser(strEventsDatePath)
        Dim currentRow As String()
        Dim MyRecord As EventRecord

        ' Disposes the parser even though it was created outside the Using statement.
        Using MyReader
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            While Not MyReader.EndOfData
                Try
                    currentRow = MyReader.ReadFields()
                    MyRecord.strKey = currentRow(0) & "," & currentRow(1) & "," & currentRow(2)
                    ' Converts the text "True" or "False", as written by SaveEventsList, to a
                    ' Boolean.
                    MyRecord.Isholiday = currentRow(3)
                    MyRecord.NotShow = currentRow(4)

                    ' Builds the tree type, then month, then day, using the field text as each
                    ' node's key, so repeated lines reuse existing nodes.
                    If Not TreeViewFile.Nodes.ContainsKey(currentRow(0)) Then
                        TreeViewFile.Nodes.Add(currentRow(0), currentRow(0))
                    End If
                    If Not TreeViewFile.Nodes(currentRow(0)).Nodes.ContainsKey(currentRow(1)) Then
                        TreeViewFile.Nodes(currentRow(0)).Nodes.Add(currentRow(1), currentRow(1))
                    End If
                    If Not TreeViewFile.Nodes(currentRow(0)).Nodes(currentRow(1)).Nodes.ContainsKey(currentRow(2)) Then
                        TreeViewFile.Nodes(currentRow(0)).Nodes(currentRow(1)).Nodes.Add(currentRow(2), currentRow(2))
                    End If
                    ' When a key appears twice, the later line replaces the earlier record.
                    ' SaveAnEvent relies on this when it appends a line for a day that already
                    ' exists.
                    If EventsData.Contains(MyRecord.strKey) Then EventsData.Remove(MyRecord.strKey)
                    EventsData.Add(MyRecord, MyRecord.strKey)

                Catch ex As FileIO.MalformedLineException
                End Try
            End While
        End Using
    End Sub

    ''' <summary>
    ''' Truncates the index and then appends one line per day node, in the tree's node order. Only
    ''' keys still present in the tree are written, which is how deleted days are dropped.
    ''' </summary>
    Private Sub SaveEventsList()
        'Saving events date in file. 
        'Please See file format description in documentation
        My.Computer.FileSystem.WriteAllText(strEventsDatePath, "", False)
        For Each dt1 As TreeNode In TreeViewFile.Nodes
            For Each dt2 As TreeNode In dt1.Nodes
                For Each dt3 As TreeNode In dt2.Nodes
                    ' This key must match strKey as built in LoadEventsList, because EventsData is
                    ' looked up by it.
                    Dim strDateKey As String = dt1.Text & "," & dt2.Text & "," & dt3.Text
                    My.Computer.FileSystem.WriteAllText(strEventsDatePath, _
                    strDateKey & "," & EventsData(strDateKey).isholiday & "," & EventsData(strDateKey).notshow & vbNewLine, True)
                Next
            Next
        Next
    End Sub

    Private Sub LoadAnEvent()
        'Loading just event text of selected calendar-type, month and day
        Dim strCurrentEventsJCLPath As String
        Dim CalType As String
        Dim sMonth As String
        Dim sDay As String

        ' Clears the controls first, so a day without a record shows empty text and unchecked
        ' boxes.
        txtEventText.Text = ""
        chkHoliday.Checked = False
        chkShowInCal.Checked = False

        ' The combo indexes are zero-based and the keys are one-based. For example, type index 0,
        ' month index 2 and day index 9 give the key "1,3,10" and the text file "1,3,10.jcl".
        CalType = (cmbCalType.SelectedIndex + 1).ToString
        sMonth = (cmbMonth.SelectedIndex + 1).ToString
        sDay = (cmbDay.SelectedIndex + 1).ToString

        ' The day's text file is read only if the index has a record for it.
        If EventsData.Contains(CalType & "," & sMonth & "," & sDay) Then
            strCurrentEventsJCLPath = strPath & (cmbCalType.SelectedIndex + 1).ToString & "," & (cmbMonth.SelectedIndex + 1).ToString & "," & (cmbDay.SelectedIndex + 1).ToString & ".jcl"

            If My.Computer.FileSystem.FileExists(strCurrentEventsJCLPath) Then
                txtEventText.Text = My.Computer.FileSystem.ReadAllText(strCurrentEventsJCLPath)
            End If

            chkHoliday.Checked = EventsData((cmbCalType.SelectedIndex + 1).ToString & "," & (cmbMonth.SelectedIndex + 1).ToString & "," & (cmbDay.SelectedIndex + 1).ToString).isholiday
            ' The index's fifth field, NotShow, drives chkShowInCal.
            chkShowInCal.Checked = EventsData((cmbCalType.SelectedIndex + 1).ToString & "," & (cmbMonth.SelectedIndex + 1).ToString & "," & (cmbDay.SelectedIndex + 1).ToString).notshow

        End If
    End Sub

    Private Sub SaveAnEvent()
        'Saving an event text and data

        If Trim(txtEventText.Text) = "" Then
            MsgBox("متن رویداد را وارد کنید", MsgBoxStyle.Information, "ویرایشگر رویداد")
            Exit Sub
        End If
        ' Concatenating the Booleans writes them as True/False, for example "1,3,10,True,False".
        Dim strEvenstDate As String = (cmbCalType.SelectedIndex + 1).ToString & "," & (cmbMonth.SelectedIndex + 1).ToString & "," & (cmbDay.SelectedIndex + 1).ToString & "," & chkHoliday.Checked & "," & chkShowInCal.Checked
        Dim strEventText As String = strPath & (cmbCalType.SelectedIndex + 1).ToString & "," & (cmbMonth.SelectedIndex + 1).ToString & "," & (cmbDay.SelectedIndex + 1).ToString & ".jcl"
        ' Appends to the index, which may leave two lines for the same key. Reloading keeps the
        ' later line, and the rewrite that follows leaves a single line per key.
        My.Computer.FileSystem.WriteAllText(strEventsDatePath, strEvenstDate & vbNewLine, True)
        ' Overwrites any earlier text for this day.
        My.Computer.FileSystem.WriteAllText(strEventText, txtEventText.Text, False)
        LoadEventsList()
        SaveEventsList()
    End Sub

    Private Sub cmbCalType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCalType.SelectedIndexChanged
        'Loading months of selected calendar-type

        Select Case cmbCalType.SelectedIndex
            ' Indexes 0 and 3 share the same month list. Any other index leaves the previous items
            ' in place.
            Case 0, 3
                cmbMonth.Items.Clear()
                cmbMonth.Items.Add("فروردین")
                cmbMonth.Items.Add("اردیبهشت")
                cmbMonth.Items.Add("خرداد")
                cmbMonth.Items.Add("تیر")
                cmbMonth.Items.Add("مرداد")
                cmbMonth.Items.Add("شهریور")
                cmbMonth.Items.Add("مهر")
                cmbMonth.Items.Add("آبان")
                cmbMonth.Items.Add("آذر")
                cmbMonth.Items.Add("دی")
                cmbMonth.Items.Add("بهمن")
                cmbMonth.Items.Add("اسفند")
            Case 1
                cmbMonth.Items.Clear()
                cmbMonth.Items.Add("محرم")
                cmbMonth.Items.Add("صفر")
                cmbMonth.Items.Add("ربیع الاول")
                cmbMonth.Items.Add("ربیع الثانی")
                cmbMonth.Items.Add("جمادی الاولی")
                cmbMonth.Items.Add("جمادی الثانیة")
                cmbMonth.Items.Add("رجب")
                cmbMonth.Items.Add("شعبان")
                cmbMonth.Items.Add("رمضان")
                cmbMonth.Items.Add("شوال")
                cmbMonth.Items.Add("ذوالقعدة")
                cmbMonth.Items.Add("ذولحجة")
            Case 2
                cmbMonth.Items.Clear()
                cmbMonth.Items.Add("ژانویه")
                cmbMonth.Items.Add("فوریه")
                cmbMonth.Items.Add("مارس")
                cmbMonth.Items.Add("آوریل")
                cmbMonth.Items.Add("می")
                cmbMonth.Items.Add("ژوئن")
                cmbMonth.Items.Add("ژوئیه")
                cmbMonth.Items.Add("اوت")
                cmbMonth.Items.Add("سپتامبر")
                cmbMonth.Items.Add("اکتبر")
                cmbMonth.Items.Add("نوامبر")
                cmbMonth.Items.Add("دسامبر")
        End Select
        ' Setting the index raises cmbMonth_SelectedIndexChanged, which resets the day.
        ' LoadAnEvent can therefore run more than once per change.
        cmbMonth.SelectedIndex = 0
        LoadAnEvent()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appends the Events folder with exactly one separator, whether or not DirectoryPath
        ' already ends in a backslash.
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath += "Events\"
        Else
            strPath += "\Events\"
        End If
        If Not My.Computer.FileSystem.DirectoryExists(strPath) Then My.Computer.FileSystem.CreateDirectory(strPath)
        strEventsDatePath = strPath & "EventsDate.jcl"

        ' The sorter is set before loading, so the nodes are ordered by it as they are added.
        TreeViewFile.TreeViewNodeSorter = New NodeSorter()

        LoadEventsList()
        ' Runs last so that strPath and EventsData are ready when the handler chain reaches
        ' LoadAnEvent.
        cmbCalType.SelectedIndex = 0
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveAnEvent()
    End Sub

    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        ' Always starts at the first day when the month changes.
        cmbDay.SelectedIndex = 0
        LoadAnEvent()
    End Sub

    Private Sub cmbDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDay.SelectedIndexChanged
        LoadAnEvent()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Result As MsgBoxResult = MsgBox("آیا مطمئن هستید؟", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "حذف رویداد")
        ' Any answer other than Yes leaves everything unchanged.
        If Result <> MsgBoxResult.Yes Then Exit Sub

        Dim strCalType As String = (cmbCalType.SelectedIndex + 1).ToString
        Dim strMonth As String = (cmbMonth.SelectedIndex + 1).ToString
        Dim strDay As String = (cmbDay.SelectedIndex + 1).ToString
        Dim strEventJCLFile As String = strPath & strCalType & "," & strMonth & "," & strDay & ".jcl"

        ' Only a day that has a node in the tree is deleted. Otherwise nothing happens.
        If TreeViewFile.Nodes.ContainsKey(strCalType) Then
            If TreeViewFile.Nodes(strCalType).Nodes.ContainsKey(strMonth) Then
                If TreeViewFile.Nodes(strCalType).Nodes(strMonth).Nodes.ContainsKey(strDay) Then
                    TreeViewFile.Nodes(strCalType).Nodes(strMonth).Nodes(strDay).Remove()
                    txtEventText.Text = ""
                    If My.Computer.FileSystem.FileExists(strEventJCLFile) Then
                        Try
                            ' A failed delete only shows a message. The index line is still
                            ' removed below, leaving the text file behind.
                            My.Computer.FileSystem.DeleteFile(strEventJCLFile)
                        Catch ex As Exception
                            MsgBox("در حذف فایل رویداد مشکلی به وجود آمده است." & vbCrLf & "این مشکل می تواند به این علت باشد که فایل رویداد در برنامه دیگری در حال استفاده است.", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, "خطا")
                        End Try
                    End If
                    ' Saving must come before loading. The save rewrites the index without the
                    ' removed node, and the load then rebuilds EventsData and the tree from that
                    ' file, which also drops months left with no days.
                    SaveEventsList()
                    LoadEventsList()
                End If
            End If
        End If
    End Sub

End Class
