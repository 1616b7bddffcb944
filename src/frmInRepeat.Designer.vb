<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInRepeat
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonCellType9 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType10 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType11 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType12 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType13 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType14 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType15 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType16 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInRepeat))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnLocation = New DevComponents.DotNetBar.ButtonX()
        Me.btnDaysAdd = New DevComponents.DotNetBar.ButtonX()
        Me.chk_SelectAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.com_InRepeat = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mOk = New DevComponents.DotNetBar.ButtonX()
        Me.spr_Cal = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Cal_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.PanelEx1.SuspendLayout()
        CType(Me.spr_Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Cal_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnLocation)
        Me.PanelEx1.Controls.Add(Me.btnDaysAdd)
        Me.PanelEx1.Controls.Add(Me.chk_SelectAll)
        Me.PanelEx1.Controls.Add(Me.com_InRepeat)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.btn_mExit)
        Me.PanelEx1.Controls.Add(Me.btn_mOk)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(703, 40)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 103
        '
        'btnLocation
        '
        Me.btnLocation.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLocation.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnLocation.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnLocation.Location = New System.Drawing.Point(379, 4)
        Me.btnLocation.Name = "btnLocation"
        Me.btnLocation.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnLocation.Size = New System.Drawing.Size(87, 32)
        Me.btnLocation.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnLocation.Symbol = ChrW(&HF041)
        Me.btnLocation.SymbolSize = 13.0!
        Me.btnLocation.TabIndex = 80
        Me.btnLocation.Text = "위치저장"
        '
        'btnDaysAdd
        '
        Me.btnDaysAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDaysAdd.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnDaysAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnDaysAdd.Location = New System.Drawing.Point(288, 10)
        Me.btnDaysAdd.Name = "btnDaysAdd"
        Me.btnDaysAdd.Size = New System.Drawing.Size(75, 21)
        Me.btnDaysAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDaysAdd.TabIndex = 79
        Me.btnDaysAdd.Text = "일자 추가"
        '
        'chk_SelectAll
        '
        Me.chk_SelectAll.AutoSize = True
        Me.chk_SelectAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_SelectAll.Location = New System.Drawing.Point(215, 11)
        Me.chk_SelectAll.Name = "chk_SelectAll"
        Me.chk_SelectAll.Size = New System.Drawing.Size(76, 18)
        Me.chk_SelectAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_SelectAll.TabIndex = 78
        Me.chk_SelectAll.Text = "전체선택"
        '
        'com_InRepeat
        '
        Me.com_InRepeat.DisplayMember = "Text"
        Me.com_InRepeat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_InRepeat.FormattingEnabled = True
        Me.com_InRepeat.ItemHeight = 15
        Me.com_InRepeat.Location = New System.Drawing.Point(88, 10)
        Me.com_InRepeat.Name = "com_InRepeat"
        Me.com_InRepeat.Size = New System.Drawing.Size(121, 21)
        Me.com_InRepeat.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_InRepeat.TabIndex = 77
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(6, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(79, 18)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 74
        Me.LabelX1.Text = "반복선택"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.Location = New System.Drawing.Point(625, 4)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mExit.Size = New System.Drawing.Size(75, 32)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 47
        Me.btn_mExit.Text = "종료"
        '
        'btn_mOk
        '
        Me.btn_mOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mOk.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mOk.Location = New System.Drawing.Point(548, 4)
        Me.btn_mOk.Name = "btn_mOk"
        Me.btn_mOk.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mOk.Size = New System.Drawing.Size(75, 32)
        Me.btn_mOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mOk.Symbol = ChrW(&HF0C7)
        Me.btn_mOk.SymbolSize = 15.0!
        Me.btn_mOk.TabIndex = 46
        Me.btn_mOk.Text = "확인"
        '
        'spr_Cal
        '
        Me.spr_Cal.AccessibleDescription = "spr_Cal, Sheet1, Row 0, Column 0, "
        Me.spr_Cal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_Cal.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_Cal.Location = New System.Drawing.Point(0, 40)
        Me.spr_Cal.Name = "spr_Cal"
        Me.spr_Cal.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Cal_Sheet1})
        Me.spr_Cal.Size = New System.Drawing.Size(703, 222)
        Me.spr_Cal.TabIndex = 104
        Me.spr_Cal.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'spr_Cal_Sheet1
        '
        Me.spr_Cal_Sheet1.Reset()
        Me.spr_Cal_Sheet1.SheetName = "Sheet1"
        Me.spr_Cal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Cal_Sheet1.ColumnCount = 15
        Me.spr_Cal_Sheet1.RowCount = 7
        ButtonCellType9.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(234, Byte), Integer))
        ButtonCellType9.ButtonColor2 = System.Drawing.Color.White
        ButtonCellType9.DarkColor = System.Drawing.Color.Black
        ButtonCellType9.LightColor = System.Drawing.Color.White
        ButtonCellType9.Text = "일"
        ButtonCellType9.TextColor = System.Drawing.Color.Red
        Me.spr_Cal_Sheet1.Cells.Get(0, 1).CellType = ButtonCellType9
        Me.spr_Cal_Sheet1.Cells.Get(0, 1).ColumnSpan = 2
        ButtonCellType10.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        Me.spr_Cal_Sheet1.Cells.Get(0, 2).CellType = ButtonCellType10
        ButtonCellType11.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType11.DarkColor = System.Drawing.Color.White
        ButtonCellType11.Text = "월"
        Me.spr_Cal_Sheet1.Cells.Get(0, 3).CellType = ButtonCellType11
        Me.spr_Cal_Sheet1.Cells.Get(0, 3).ColumnSpan = 2
        ButtonCellType12.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType12.DarkColor = System.Drawing.Color.White
        ButtonCellType12.Text = "화"
        Me.spr_Cal_Sheet1.Cells.Get(0, 5).CellType = ButtonCellType12
        Me.spr_Cal_Sheet1.Cells.Get(0, 5).ColumnSpan = 2
        ButtonCellType13.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType13.DarkColor = System.Drawing.Color.White
        ButtonCellType13.Text = "수"
        Me.spr_Cal_Sheet1.Cells.Get(0, 7).CellType = ButtonCellType13
        Me.spr_Cal_Sheet1.Cells.Get(0, 7).ColumnSpan = 2
        ButtonCellType14.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType14.DarkColor = System.Drawing.Color.White
        ButtonCellType14.Text = "목"
        Me.spr_Cal_Sheet1.Cells.Get(0, 9).CellType = ButtonCellType14
        Me.spr_Cal_Sheet1.Cells.Get(0, 9).ColumnSpan = 2
        ButtonCellType15.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType15.DarkColor = System.Drawing.Color.White
        ButtonCellType15.Text = "금"
        Me.spr_Cal_Sheet1.Cells.Get(0, 11).CellType = ButtonCellType15
        Me.spr_Cal_Sheet1.Cells.Get(0, 11).ColumnSpan = 2
        ButtonCellType16.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        ButtonCellType16.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType16.DarkColor = System.Drawing.Color.White
        ButtonCellType16.Text = "토"
        ButtonCellType16.TextColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Cells.Get(0, 13).CellType = ButtonCellType16
        Me.spr_Cal_Sheet1.Cells.Get(0, 13).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.ColumnHeader.Visible = False
        Me.spr_Cal_Sheet1.Columns.Get(0).Visible = False
        Me.spr_Cal_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(1).Width = 20.0!
        Me.spr_Cal_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(2).Width = 80.0!
        Me.spr_Cal_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(3).Width = 20.0!
        Me.spr_Cal_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(4).Width = 80.0!
        Me.spr_Cal_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(5).Width = 20.0!
        Me.spr_Cal_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(6).Width = 80.0!
        Me.spr_Cal_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(7).Width = 20.0!
        Me.spr_Cal_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(8).Width = 80.0!
        Me.spr_Cal_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(9).Width = 20.0!
        Me.spr_Cal_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(10).Width = 80.0!
        Me.spr_Cal_Sheet1.Columns.Get(11).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(11).Width = 20.0!
        Me.spr_Cal_Sheet1.Columns.Get(12).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(12).Width = 80.0!
        Me.spr_Cal_Sheet1.Columns.Get(13).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(13).Width = 20.0!
        Me.spr_Cal_Sheet1.Columns.Get(14).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(14).Width = 80.0!
        Me.spr_Cal_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_Cal_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.RowHeader.Visible = False
        Me.spr_Cal_Sheet1.Rows.Get(0).Height = 31.0!
        Me.spr_Cal_Sheet1.Rows.Get(1).Height = 31.0!
        Me.spr_Cal_Sheet1.Rows.Get(2).Height = 31.0!
        Me.spr_Cal_Sheet1.Rows.Get(3).Height = 31.0!
        Me.spr_Cal_Sheet1.Rows.Get(4).Height = 31.0!
        Me.spr_Cal_Sheet1.Rows.Get(5).Height = 31.0!
        Me.spr_Cal_Sheet1.Rows.Get(6).Height = 31.0!
        Me.spr_Cal_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_Cal_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.DarkSlateGray
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2010Blue
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer)))
        '
        'frmInRepeat
        '
        Me.ClientSize = New System.Drawing.Size(703, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.spr_Cal)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmInRepeat"
        Me.Text = "입원반복처방"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.spr_Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Cal_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents chk_SelectAll As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents com_InRepeat As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents spr_Cal As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Cal_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents btnDaysAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnLocation As DevComponents.DotNetBar.ButtonX
End Class
