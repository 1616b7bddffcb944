' Shows a calendar grid of maxDays consecutive days starting at Symd and lets the user tick days
' singly, by column, all at once or by a repeat pattern. The caller-set public fields Symd,
' maxDays, inDays and SelfMedicineBool drive Load, where mSearch fills the spr_Cal sheet and
' pre-ticks days from inDays. btn_mOk_Click writes the ticks back to inDays as tab-joined "1"/"0"
' flags and sets inSelected before closing. Every routine shares one layout: row 0 holds column
' buttons, each later row is a week, and weekday d (Sunday 1 to Saturday 7) uses column 2*d for
' the date and 2*d-1 for its checkbox.
Imports pelnodexModCommon

Public Class frmInRepeat
    Public Symd As String = ""
    ''' <summary>
    ''' Number of consecutive days laid out from Symd. mSearch refuses more than 31 unless
    ''' SelfMedicineBool is set, and btnDaysAdd_Click raises it by one up to 31.
    ''' </summary>
    Public maxDays As Long '화면의 행숫자
    Public inGubun As String = ""
    Public inString As String = ""
    ''' <summary>
    ''' Tab-joined per-day flags, where "1" means ticked. Load reads it to pre-tick days, and
    ''' btn_mOk_Click rewrites it.
    ''' </summary>
    Public inDays As String = ""
    ''' <summary>
    ''' Set True only when OK closes the form with at least one day ticked.
    ''' </summary>
    Public inSelected As Boolean
    ''' <summary>
    ''' Blocks chk_SelectAll_CheckedChanged until Load has filled the grid. It is also cleared
    ''' briefly while a body click unticks chk_SelectAll, so that unticking does not clear every
    ''' box.
    ''' </summary>
    Dim LoadChk As Boolean = False

    ''' <summary>
    ''' When True, mSearch adds sheet rows for a long span instead of refusing more than 31 days.
    ''' </summary>
    Public SelfMedicineBool As Boolean = False

    Private Sub frmInreapeat_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.DesktopLocation = New System.Drawing.Point(200, 200)

        ' A False from mSearch (more than 31 days without SelfMedicineBool) closes the form.
        ' inDays is split back into its flags so earlier ticks reappear.
        If Not mSearch(Split(inDays, vbTab)) Then Me.Close()

        LoadChk = True

        '''화면의 컨트롤들 화면에 꽉 차게 하기
        ControlLocation()

    End Sub

    Sub ControlLocation()
        '''전체 컨트롤 사이즈 조절
        Dim setting = New My.MySettings
        ' Restores control sizes and positions from the InRepeat_ControlLocation setting that
        ' btnLocation_Click stores.
        ModCommon.ControlsSize_Load(Me, setting.InRepeat_ControlLocation)
        '''===================================================================
    End Sub

    Private Sub sprCalRowCountAdd(startDateStr As String, maxDays As Integer)
        Dim sprat = Me.spr_Cal.Sheets(0)

        '해당월 해당일까지의 행수'
        Dim startDate As Date = Date.ParseExact(startDateStr, "yyyyMMdd", Nothing) '날짜 타입으로 변환
        Dim monthFirstDate As Date = New Date(startDate.Year, startDate.Month, 1) '해당월의 첫번째 날짜

        Dim start_monthFirstDate_dow As DayOfWeek = monthFirstDate.DayOfWeek '해당달 첫일자의 요일

        Dim monthdayGapCnt As Integer = startDate.Subtract(monthFirstDate).Days

        ' Rows are counted from the first of the start month, with DayOfWeek numbering Sunday as
        ' 0. For a start on the 15th of a month that begins on a Monday, with 31 days, Ceiling((1
        ' + 14 + 31) / 7) = Ceiling(6.57) = 7, so one row is added beyond the six assumed.
        Dim needTotoalRowCount As Integer = Math.Ceiling((start_monthFirstDate_dow + monthdayGapCnt + maxDays) / 7)

        If needTotoalRowCount > 6 Then
            Dim addedRowCount As Integer = needTotoalRowCount - 6
            sprat.RowCount += addedRowCount '배열 변수에서 행갯수를 더해준다.'

            '새로 추가되게 되는 행의 높이를 조절해준다,.'
            Dim startIndex As Integer = sprat.RowCount - 1 - addedRowCount
            For i As Integer = startIndex To sprat.RowCount - 1
                sprat.Rows(i).Height = 31
            Next



        End If


    End Sub

    Public Function mSearch(Optional dayArr() As String = Nothing) As Boolean
        '시작 요일
        Dim startDowNum As Integer = Weekday(ModCommon.Dtrim(Symd), vbSunday)

        '시작일
        Dim baseSymd As String = Symd '이걸로 시작일을 잡는다.(아래에서 1,2,3... 잡을떈 이걸 기준으로 계산한다)

        '달러싸인을 사용해서 Fptype를 쓰기위한 변수 선언
        Dim fp As New FarPoint.Win.Spread.CellType.CheckBoxCellType

        '자가약품 카드에서 넘어옴'
        If SelfMedicineBool = True Then
            sprCalRowCountAdd(Symd, maxDays)
        Else
            ' Only this branch caps the span, and returning False makes Load close the form.
            If maxDays > 31 Then
                ModCommon.Msg("더이상 추가할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        End If

        '화면 측의 배열 변수 row index'
        Dim sprArrRow As Integer = 1

        ' Dates and colors are rewritten on each call, but checkbox values already in the cells
        ' are left as they are. A call without dayArr, as from btnDaysAdd_Click, therefore keeps
        ' the user's ticks.
        For i As Long = 1 To maxDays
            '날자 입력
            spr_Cal.Sheets(0).Cells(sprArrRow, startDowNum * 2).Value = ModCommon.Dtrim(baseSymd) 'sym을 1, 2, 3, 4.. 순서로 증가시키면서 선택된 달력의 정해진 위치에 입력

            '칼럼위치가 달러똥집니다(체크박스설정 1)
            spr_Cal.Sheets(0).Cells(sprArrRow, startDowNum * 2 - 1).CellType = fp

            '체크박스 데이터 입력(배열에서 값을 분리해서 1개씩 체크박스가 체크된 상태로 프로그램 실행되는 경우 실행됨)
            If dayArr IsNot Nothing AndAlso UBound(dayArr) >= i Then
                ' btn_mOk_Click gives ArrPoint maxDays+1 slots, so the split inDays has an upper
                ' bound of maxDays and the test above admits days 1 to maxDays. An empty or
                ' shorter inDays just leaves later days unticked.
                If dayArr(i - 1) = "1" Then spr_Cal.Sheets(0).Cells(sprArrRow, startDowNum * 2 - 1).Value = True
            End If

            '공휴일 체크
            Dim holiday As Boolean = modInReapeat.gonghyuSeek(baseSymd)

            '색상 처리
            Select Case startDowNum
                ' com_InRepeat_SelectedIndexChanged reads these colors back: blue marks a plain
                ' Saturday, red a Sunday or holiday, and the default color a working weekday.
                Case 1
                    '일요일
                    spr_Cal.Sheets(0).Cells(sprArrRow, startDowNum * 2).ForeColor = Color.Red
                Case 7
                    '토요일
                    If holiday Then
                        '토요일+공휴일
                        spr_Cal.Sheets(0).Cells(sprArrRow, startDowNum * 2).ForeColor = Color.Red
                    Else
                        '그냥 토요일
                        spr_Cal.Sheets(0).Cells(sprArrRow, startDowNum * 2).ForeColor = Color.Blue
                    End If
                Case Else
                    If holiday Then
                        '공휴일, 월,화,수,목,금
                        spr_Cal.Sheets(0).Cells(sprArrRow, startDowNum * 2).ForeColor = Color.Red
                    End If
            End Select

            startDowNum += 1

            If startDowNum > 7 Then
                sprArrRow += 1
                startDowNum = 1
            End If

            '다음 날짜로 하루 증가
            baseSymd = Format(DateAdd("d", 1, ModCommon.Dtrim(baseSymd)), "yyyyMMdd")
        Next 'For i As Long = 1 To maxDays

        ' Trims trailing empty rows so that later loops over RowCount see only filled weeks; the
        ' +1 keeps header row 0.
        With spr_Cal.Sheets(0)
            '화면에 보여지는 총 행수를 계산해서 스프레드시트의 행수를 다시 계산
            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End With


        Return True


    End Function

    Public Sub mCancel()

    End Sub

    Public Sub mSave()

    End Sub

    Public Sub mDelete()

    End Sub

    Public Sub mPrint()

    End Sub

    Public Sub mExcel()

    End Sub

    ''' <summary>
    ''' com_InRepeat_SelectedIndexChanged reads only the first character of each item. A digit is a
    ''' day interval, B picks weekdays, and A picks weekdays plus Saturdays. 0 matches no case, so
    ''' it only clears the grid.
    ''' </summary>
    Public Sub Environment_Setting()
        With com_InRepeat
            .Items.Add("0 없음")
            .Items.Add("2 일간격")
            .Items.Add("3 일간격")
            .Items.Add("4 일간격")
            .Items.Add("5 일간격")
            .Items.Add("6 일간격")
            .Items.Add("7 일간격")
            .Items.Add("B 평일")
            .Items.Add("A 평일+토요일")
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' A button in header row 0 flips, one by one, every checkbox in its column that has a date to
    ''' its right, so a mixed column stays mixed but inverted. A click in any other row unticks
    ''' chk_SelectAll while LoadChk is False, which keeps that handler from clearing all boxes.
    ''' </summary>
    Private Sub spr_Cal_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr_Cal.ButtonClicked

        '전체선택버튼 클릭했을경우'
        If e.Row = 0 Then
            For Rows As Integer = 1 To spr_Cal.Sheets(0).RowCount - 1
                If spr_Cal.Sheets(0).Cells(Rows, e.Column + 1).Value <> "" Then
                    If spr_Cal.Sheets(0).Cells(Rows, e.Column).Value = 0 Then
                        spr_Cal.Sheets(0).Cells(Rows, e.Column).Value = 1
                    Else
                        spr_Cal.Sheets(0).Cells(Rows, e.Column).Value = 0
                    End If
                End If
            Next
        Else
            If chk_SelectAll.Checked Then
                LoadChk = False
                chk_SelectAll.Checked = False
                LoadChk = True
            End If

        End If

    End Sub

    Private Sub chk_SelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles chk_SelectAll.CheckedChanged
        If LoadChk = False Then Exit Sub
        If chk_SelectAll.Checked Then
            ' Only cells whose date column holds a value are touched, so blank cells before the
            ' start or after the last day stay unticked.
            For Rows As Integer = 1 To spr_Cal.Sheets(0).RowCount - 1
                For Cols As Integer = 1 To 7
                    If spr_Cal.Sheets(0).Cells(Rows, Cols * 2).Value <> "" Then
                        spr_Cal.Sheets(0).Cells(Rows, (Cols * 2) - 1).Value = 1 '앞의 컬럼의 숫자가 체크박스의 컬럼'
                    End If
                Next
            Next

        Else
            For Rows As Integer = 1 To spr_Cal.Sheets(0).RowCount - 1
                For Cols As Integer = 1 To 7
                    If spr_Cal.Sheets(0).Cells(Rows, Cols * 2).Value <> "" Then
                        spr_Cal.Sheets(0).Cells(Rows, (Cols * 2) - 1).Value = 0 '앞의 컬럼의 숫자가 체크박스의 컬럼'
                    End If
                Next
            Next

        End If
    End Sub

    '콤보박스 선택시 체크박스 전부 선언'
    Private Sub com_InRepeat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_InRepeat.SelectedIndexChanged
        Dim SymdTemp As String = ""
        Dim i As Integer
        Dim My_sppr_CalRow As Long
        Dim SppCol As Long

        Dim cboText As String = Mid(com_InRepeat.Text, 1, 1)

        '일단 화면의 모든체크박스 클리어'
        For My_sppr_CalRow = 1 To spr_Cal.Sheets(0).RowCount - 1
            For SppCol = 1 To 7
                If spr_Cal.Sheets(0).Cells(My_sppr_CalRow, SppCol * 2).Value <> "" Then
                    spr_Cal.Sheets(0).Cells(My_sppr_CalRow, (SppCol * 2) - 1).Value = 0
                End If
            Next SppCol
        Next My_sppr_CalRow

        '콤보박스해서 간격을 둬서 사용할 경우'
        Select Case UCase(cboText)
            Case "2", "3", "4", "5", "6", "7"
                i = Weekday(ModCommon.Dtrim(Symd), vbSunday)  '해당 요일
                SymdTemp = Format(DateAdd("d", -1, ModCommon.Dtrim(Symd)), "yyyyMMdd") '첫번째 날(금일)
                My_sppr_CalRow = 1
                ' Walks the days in the same order as mSearch. (Rows - 1) Mod n = 0 ticks day 1
                ' and every n-th day after it, so interval 3 ticks days 1, 4, 7 and so on.
                For Rows As Long = 1 To maxDays
                    SymdTemp = Format(DateAdd("d", 1, ModCommon.Dtrim(SymdTemp)), "yyyyMMdd")
                    SppCol = i * 2

                    '반복되는 날 수만 체크'
                    If (Rows - 1) Mod CDbl(cboText) = 0 Then
                        spr_Cal.Sheets(0).Cells(My_sppr_CalRow, SppCol - 1).Value = 1
                    End If
                    i = i + 1
                    If i > 7 Then
                        My_sppr_CalRow += 1
                        i = 1
                    End If
                Next

            Case "A", "B"
                For My_sppr_CalRow = 1 To spr_Cal.Sheets(0).RowCount - 1
                    For SppCol = 2 To 14 Step 2
                        ' An empty date cell jumps to Next_Rows, which sits before Next SppCol and
                        ' so moves on to the next column of the same row.
                        If Trim(spr_Cal.Sheets(0).Cells(My_sppr_CalRow, SppCol).Value) = "" Then GoTo Next_Rows
                        ' The kind of day is taken from the date color set by mSearch rather than
                        ' worked out again from the date.
                        Select Case spr_Cal.Sheets(0).Cells(My_sppr_CalRow, SppCol).ForeColor
                            Case Color.Blue '토요일
                                If UCase(cboText) = "A" Then
                                    spr_Cal.Sheets(0).Cells(My_sppr_CalRow, SppCol - 1).Value = 1
                                End If

                            Case Color.Red '일요일, 공휴일

                            Case Else
                                spr_Cal.Sheets(0).Cells(My_sppr_CalRow, SppCol - 1).Value = 1
                        End Select

Next_Rows:
                    Next SppCol
                Next My_sppr_CalRow

        End Select
    End Sub

    Private Sub btn_mOk_Click(sender As Object, e As EventArgs) Handles btn_mOk.Click
        Dim ArrPoint() As String
        Dim i As Long, sprArrRow As Long, dateCol As Long
        Dim dowNum As Integer
        Dim ch As Boolean
        ' ReDim with upper bound maxDays makes maxDays+1 slots. The last slot stays Nothing, so
        ' the joined inDays ends in a tab.
        ReDim ArrPoint(maxDays)
        ch = False


        dowNum = Weekday(ModCommon.Dtrim(Symd), vbSunday)

        sprArrRow = 1
        ' Walks the grid in the order mSearch filled it, so ArrPoint(i) holds the flag for day i+1
        ' counted from Symd.
        For i = 0 To maxDays - 1
            dateCol = dowNum * 2
            If spr_Cal.Sheets(0).Cells(sprArrRow, dateCol - 1).Value Then
                ch = True
                ArrPoint(i) = "1"
            Else
                ArrPoint(i) = "0"
            End If

            dowNum = dowNum + 1
            If dowNum > 7 Then
                sprArrRow = sprArrRow + 1
                dowNum = 1
            End If
        Next i

        ' With nothing ticked, the form stays open and inDays and inSelected are left unchanged.
        If ch = False Then
            MsgBox("선택된 날짜가 없습니다.!!", vbInformation, "예시 회사")
            Exit Sub
        End If
        inString = ""
        inDays = Join(ArrPoint, vbTab)
        inSelected = True
        Me.Close()
    End Sub

    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub

    Private Sub btnDaysAdd_Click(sender As Object, e As EventArgs) Handles btnDaysAdd.Click
        If maxDays >= 31 Then
            ModCommon.Msg("더이상 추가할 수 없습니다.", MessageBoxButtons.OK, 1, "")

        Else
            maxDays += 1
            ' mSearch left only the rows it filled; one more row takes the new day when the last
            ' week is full, and mSearch trims it again when it is not needed.
            spr_Cal.Sheets(0).RowCount += 1
            Me.mSearch()
        End If
    End Sub

    Private Sub btnLocation_Click(sender As Object, e As EventArgs) Handles btnLocation.Click

        Dim setting = New My.MySettings

        ' Stores the current layout in the same InRepeat_ControlLocation setting that
        ' ControlLocation loads from. Saving it means the next opening uses this layout.
        ModCommon.ControlsSize_MakeCollection(Me, setting.InRepeat_ControlLocation)
        setting.Save()

        ModCommon.Msg("위치가 저장되었습니다." & vbCrLf & vbCrLf & "종료 후 다시 창을 띄우면 해당위치로 뜨게 됩니다. ", MessageBoxButtons.OK, 1, "")

    End Sub
End Class
