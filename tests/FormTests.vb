' Each test starts the program as modMain does and drives the dialog from a timer on its own
' message loop, one step a tick; what the start prints and the message boxes shown are returned.
Public Class FormTests
    ''' <summary>
    ''' Texts of the message boxes closed by Answer; xUnit makes a new instance for each test, so
    ''' each test starts with none.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)

    ''' <summary>
    ''' Main blocks in ShowDialog, whose message loop fires the timer; each tick runs one step, and
    ''' after the last step a tick closes whatever is still open so that Main returns.
    ''' </summary>
    Private Function Run(args() As String, ParamArray steps() As Action(Of frmInRepeat)) As String
        Dim queue As New Queue(Of Action(Of frmInRepeat))(steps)
        Dim failure As Exception = Nothing
        ' The forms are copied to a list first, since closing a form removes it from OpenForms
        ' during the loop.
        Dim closeAll = Sub()
                           For Each form In Application.OpenForms.Cast(Of Form).ToList()
                               form.Close()
                           Next
                       End Sub
        Dim output As New IO.StringWriter, console = System.Console.Out
        Using timer As New Timer With {.Interval = 50}
            ' Mono does not tick a timer again while its Tick runs, so each step is posted to the
            ' message loop: a step that opens a message box leaves the next tick free to answer it.
            AddHandler timer.Tick,
                Sub()
                    If queue.Count = 0 OrElse failure IsNot Nothing Then
                        ' A dialog still open after every step fails the test, unless an earlier
                        ' failure is already kept.
                        If Application.OpenForms.Count > 0 AndAlso failure Is Nothing Then failure = New TimeoutException("the dialog is still open")
                        closeAll()
                        Return
                    End If
                    Dim stepToRun = queue.Dequeue()
                    Threading.SynchronizationContext.Current.Post(
                        Sub()
                            Try
                                stepToRun(Application.OpenForms.OfType(Of frmInRepeat).FirstOrDefault())
                            Catch ex As Exception
                                ' Only the first exception is kept; closing every form ends
                                ' ShowDialog instead of hanging the test.
                                If failure Is Nothing Then failure = ex
                                closeAll()
                            End Try
                        End Sub, Nothing)
                End Sub
            timer.Start()
            System.Console.SetOut(output)
            Try
                modMain.Main(args)
            Finally
                System.Console.SetOut(console)
            End Try
        End Using
        If failure IsNot Nothing Then Throw failure
        ' Steps left in the queue mean the dialog closed before they could run.
        Assert.Empty(queue)
        Return output.ToString()
    End Function

    ' Reads and closes the message box that is open.
    Private Sub Answer(form As frmInRepeat)
        ' The open message box is taken as the last form of type MessageBoxForm, and its text is
        ' read by reflection from the private field msgbox_text, where Mono's message box keeps
        ' it.
        Dim box = Application.OpenForms.Cast(Of Form).Last(Function(f) f.GetType().Name = "MessageBoxForm")
        messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
        box.Close()
    End Sub

    ' A left click in the top left corner of the sheet's cell.
    Private Shared Sub ClickCell(form As frmInRepeat, row As Integer, column As Integer)
        Dim sheet = form.spr_Cal.Sheets(0)
        ' x adds the widths of the visible columns before the given one, as CellPlaces lays them
        ' out, and y adds the row heights; 3 pixels more lands inside the cell.
        Dim x = Enumerable.Range(0, column).Where(Function(c) sheet.Columns(c).Visible).Sum(Function(c) sheet.Columns(c).Width)
        Dim y = Enumerable.Range(0, row).Sum(Function(r) sheet.Rows(r).Height)
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(form.spr_Cal, {New MouseEventArgs(MouseButtons.Left, 1, CInt(x) + 3, CInt(y) + 3, 0)})
    End Sub

    ' inDays as 확인 prints it: one field a day and an empty one after them.
    Private Shared Function Days(ticks As String) As String
        ' Days("101") gives 1, tab, 0, tab, 1, tab and then a line break, as Console.WriteLine
        ' ends it.
        Return String.Join(vbTab, ticks.Select(Function(c) CStr(c))) & vbTab & Environment.NewLine
    End Function

    Private Shared Sub Ok(form As frmInRepeat)
        form.btn_mOk.PerformClick()
    End Sub

    Private Shared Sub Leave(form As frmInRepeat)
        form.btn_mExit.PerformClick()
    End Sub

    <Fact>
    Public Sub OpeningPlacesTheDatesInTheirWeekdayColumnsAndTicksThePassedDays()
        ' Without its line break it goes in as inDays, and Ok must print it back unchanged.
        Dim passed = Days("1010000001")
        Assert.Equal(passed, Run({"20261201", "10", passed.TrimEnd(ControlChars.Cr, ControlChars.Lf)},
            Sub(f)
                Dim sheet = f.spr_Cal.Sheets(0)
                ' 1 December 2026 is a Tuesday, so it sits in row 1 at column 6; weekdays take
                ' every second column, from Sunday at 2 to Saturday at 14.
                Assert.Equal("2026-12-01", sheet.Cells(1, 6).Value)
                Assert.Equal("2026-12-05", sheet.Cells(1, 14).Value)
                Assert.Equal(Color.Blue, sheet.Cells(1, 14).ForeColor)
                Assert.Equal("2026-12-06", sheet.Cells(2, 2).Value)
                Assert.Equal(Color.Red, sheet.Cells(2, 2).ForeColor)
                Assert.Equal("2026-12-10", sheet.Cells(2, 10).Value)
                ' Row 0 comes first, then 1 to 5 December in row 1 and 6 to 10 December in row 2.
                Assert.Equal(3, sheet.RowCount)
            End Sub,
            AddressOf Ok))
    End Sub

    <Fact>
    Public Sub ClickingABoxFlipsItsDayAndAWeekdayButtonFlipsThatWeekday()
        ' A day's box is one column left of its date: clicking column 5 twice leaves 1 December
        ' off, column 7 ticks 2 December, and the Monday button at row 0, column 4 ticks 7
        ' December.
        Assert.Equal(Days("0100001000"), Run({"20261201", "10"},
            Sub(f) ClickCell(f, 1, 5),
            Sub(f) ClickCell(f, 1, 5),
            Sub(f) ClickCell(f, 1, 7),
            Sub(f) ClickCell(f, 0, 4),
            AddressOf Ok))
    End Sub

    <Fact>
    Public Sub SelectAllTicksEveryDayAndTickingADayTurnsItOffKeepingTheOthers()
        ' The click unticks only 2 December, and select all turns off because not every day is
        ' ticked.
        Assert.Equal(Days("1011111111"), Run({"20261201", "10"},
            Sub(f) f.chk_SelectAll.Checked = True,
            Sub(f) ClickCell(f, 1, 7),
            Sub(f) Assert.False(f.chk_SelectAll.Checked),
            AddressOf Ok))
    End Sub

    <Fact>
    Public Sub UntickingSelectAllClearsEveryDaySoOkSaysNothingIsSelectedAndStaysOpen()
        ' Ok with no day ticked shows the message and keeps the dialog open, so Leave is what
        ' closes it.
        Assert.Equal("", Run({"20261201", "10"},
            Sub(f) f.chk_SelectAll.Checked = True,
            Sub(f) f.chk_SelectAll.Checked = False,
            AddressOf Ok,
            AddressOf Answer,
            Sub(f) Assert.True(f.Visible),
            AddressOf Leave))
        Assert.Equal({"선택된 날짜가 없습니다.!!"}, messages)
    End Sub

    <Fact>
    Public Sub ExitClosesAndPrintsNothing()
        Assert.Equal("", Run({"20261201", "10"}, Sub(f) ClickCell(f, 1, 5), AddressOf Leave))
    End Sub

    <Fact>
    Public Sub AddingADayPutsTheNextDateInANewRowWhenTheWeekIsFull()
        ' 1 to 5 December fill Tuesday to Saturday, so the added 6 December opens row 2 at the
        ' Sunday column, with its box at column 1.
        Assert.Equal(Days("100001"), Run({"20261201", "5"},
            Sub(f) ClickCell(f, 1, 5),
            Sub(f) f.btnDaysAdd.PerformClick(),
            Sub(f) Assert.Equal("2026-12-06", f.spr_Cal.Sheets(0).Cells(2, 2).Value),
            Sub(f) ClickCell(f, 2, 1),
            AddressOf Ok))
    End Sub

    <Fact>
    Public Sub SavedLocationIsWhereTheWindowOpensNextTime()
        Dim setting As New Global.galvaVo.My.MySettings
        ' The location is cleared first so the first run opens at the default (200, 200), and
        ' cleared again in Finally so other tests open there too.
        setting.InRepeat_ControlLocation.Clear()
        setting.Save()
        Try
            Run({"20261201", "10"},
                Sub(f) Assert.Equal(New Point(200, 200), f.Location),
                Sub(f) f.Location = New Point(321, 123),
                Sub(f) f.btnLocation.PerformClick(),
                AddressOf Answer,
                AddressOf Leave)
            Run({"20261201", "10"}, Sub(f) Assert.Equal(New Point(321, 123), f.Location), AddressOf Leave)
            Assert.StartsWith("위치가 저장되었습니다.", messages.Single())
        Finally
            setting.Reload()
            setting.InRepeat_ControlLocation.Clear()
            setting.Save()
        End Try
    End Sub

    <Fact>
    Public Sub MoreThan31DaysWithoutSelfMedicineAreRefusedAndTheDialogCloses()
        ' The dialog shows the refusal and closes by itself, so answering it is the only step and
        ' nothing is printed.
        Assert.Equal("", Run({"20261201", "40"}, AddressOf Answer))
        Assert.Equal({"더이상 추가할 수 없습니다."}, messages)
    End Sub

    <Fact>
    Public Sub AddingADayAt31DaysIsRefused()
        ' 31 days end on Thursday 31 December in row 5; the refused 32nd day would sit at row 5,
        ' column 12, which stays empty.
        Assert.Equal(Days(New String("1"c, 31)), Run({"20261201", "31"},
            Sub(f) f.btnDaysAdd.PerformClick(),
            AddressOf Answer,
            Sub(f) Assert.Null(f.spr_Cal.Sheets(0).Cells(5, 12).Value),
            Sub(f) f.chk_SelectAll.Checked = True,
            AddressOf Ok))
        Assert.Equal({"더이상 추가할 수 없습니다."}, messages)
    End Sub

    <Fact>
    Public Sub SelfMedicineAddsTheWeekRowsThatFortyDaysNeed()
        ' 40 days from Thursday 10 December end on Monday 18 January 2027 in row 7, so eight rows
        ' are needed.
        Run({"20261210", "40", "self"},
            Sub(f)
                Assert.Equal(8, f.spr_Cal.Sheets(0).RowCount)
                Assert.Equal("2027-01-18", f.spr_Cal.Sheets(0).Cells(7, 4).Value)
            End Sub,
            AddressOf Leave)
    End Sub

    <Fact>
    Public Sub HolidaysShowInRed()
        Run({"20261220", "7"},
            Sub(f)
                Dim sheet = f.spr_Cal.Sheets(0)
                ' From Sunday 20 December, column 10 is the 24th, column 12 is the 25th, which is
                ' red as a holiday, and column 14 is Saturday the 26th.
                Assert.Equal(Color.Empty, sheet.Cells(1, 10).ForeColor)
                Assert.Equal(Color.Red, sheet.Cells(1, 12).ForeColor)
                Assert.Equal(Color.Blue, sheet.Cells(1, 14).ForeColor)
            End Sub,
            AddressOf Leave)
        ' Saturday 6 June 2026 is expected in red, not blue, so a holiday's red wins over
        ' Saturday's blue.
        Run({"20260601", "6"}, Sub(f) Assert.Equal(Color.Red, f.spr_Cal.Sheets(0).Cells(1, 14).ForeColor), AddressOf Leave)
    End Sub

    <Theory>
    <InlineData(2, "1001001001")>
    <InlineData(7, "1111000111")>
    <InlineData(8, "1111010111")>
    Public Sub PresetsTickTheirDays(item As Integer, ticks As String)
        ' Starting from Monday 21 December, each preset must give exactly these ticks over the ten
        ' days.
        Assert.Equal(Days(ticks), Run({"20261221", "10"},
            Sub(f)
                Assert.Equal(9, f.com_InRepeat.Items.Count)
                f.com_InRepeat.SelectedIndex = item
            End Sub,
            AddressOf Ok))
    End Sub

    <Fact>
    Public Sub PresetNoneClearsEveryTick()
        ' Preset 8 ticks days and preset 0 clears them, so Ok refuses with the no-selection
        ' message.
        Assert.Equal("", Run({"20261221", "10"},
            Sub(f) f.com_InRepeat.SelectedIndex = 8,
            Sub(f) f.com_InRepeat.SelectedIndex = 0,
            AddressOf Ok,
            AddressOf Answer,
            AddressOf Leave))
        Assert.Equal({"선택된 날짜가 없습니다.!!"}, messages)
    End Sub
End Class
