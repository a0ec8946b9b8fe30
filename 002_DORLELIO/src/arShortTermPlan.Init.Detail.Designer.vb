Partial Public Class arShortTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(arShortTermPlan))
        Me.lblD17.Width = 0.1574803!
        '
        'lblD18
        '
        Me.lblD18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD18.Height = 0.1968504!
        Me.lblD18.HyperLink = Nothing
        Me.lblD18.Left = 7.359056!
        Me.lblD18.Name = "lblD18"
        Me.lblD18.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD18.Text = ""
        Me.lblD18.Top = 1.281102!
        Me.lblD18.Width = 0.1574803!
        '
        'lblD19
        '
        Me.lblD19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD19.Height = 0.1968504!
        Me.lblD19.HyperLink = Nothing
        Me.lblD19.Left = 7.516536!
        Me.lblD19.Name = "lblD19"
        Me.lblD19.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD19.Text = ""
        Me.lblD19.Top = 1.281102!
        Me.lblD19.Width = 0.1574803!
        '
        'lblD20
        '
        Me.lblD20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD20.Height = 0.1968504!
        Me.lblD20.HyperLink = Nothing
        Me.lblD20.Left = 7.673229!
        Me.lblD20.Name = "lblD20"
        Me.lblD20.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD20.Text = ""
        Me.lblD20.Top = 1.281102!
        Me.lblD20.Width = 0.1574803!
        '
        'lblD21
        '
        Me.lblD21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD21.Height = 0.1968504!
        Me.lblD21.HyperLink = Nothing
        Me.lblD21.Left = 7.831496!
        Me.lblD21.Name = "lblD21"
        Me.lblD21.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD21.Text = ""
        Me.lblD21.Top = 1.281102!
        Me.lblD21.Width = 0.1574803!
        '
        'lblD22
        '
        Me.lblD22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD22.Height = 0.1968504!
        Me.lblD22.HyperLink = Nothing
        Me.lblD22.Left = 7.988977!
        Me.lblD22.Name = "lblD22"
        Me.lblD22.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD22.Text = ""
        Me.lblD22.Top = 1.281102!
        Me.lblD22.Width = 0.1574803!
        '
        'lblD23
        '
        Me.lblD23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD23.Height = 0.1968504!
        Me.lblD23.HyperLink = Nothing
        Me.lblD23.Left = 8.146458!
        Me.lblD23.Name = "lblD23"
        Me.lblD23.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD23.Text = ""
        Me.lblD23.Top = 1.281102!
        Me.lblD23.Width = 0.1574803!
        '
        'lblD24
        '
        Me.lblD24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD24.Height = 0.1968504!
        Me.lblD24.HyperLink = Nothing
        Me.lblD24.Left = 8.303938!
        Me.lblD24.Name = "lblD24"
        Me.lblD24.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD24.Text = ""
        Me.lblD24.Top = 1.281102!
        Me.lblD24.Width = 0.1574803!
        '
        'lblD25
        '
        Me.lblD25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD25.Height = 0.1968504!
        Me.lblD25.HyperLink = Nothing
        Me.lblD25.Left = 8.461418!
        Me.lblD25.Name = "lblD25"
        Me.lblD25.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD25.Text = ""
        Me.lblD25.Top = 1.281102!
        Me.lblD25.Width = 0.1574803!
        '
        'lblD26
        '
        Me.lblD26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD26.Height = 0.1968504!
        Me.lblD26.HyperLink = Nothing
        Me.lblD26.Left = 8.618898!
        Me.lblD26.Name = "lblD26"
        Me.lblD26.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD26.Text = ""
        Me.lblD26.Top = 1.281102!
        Me.lblD26.Width = 0.1574803!
        '
        'lblD27
        '
        Me.lblD27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD27.Height = 0.1968504!
        Me.lblD27.HyperLink = Nothing
        Me.lblD27.Left = 8.776379!
        Me.lblD27.Name = "lblD27"
        Me.lblD27.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD27.Text = ""
        Me.lblD27.Top = 1.281102!
        Me.lblD27.Width = 0.1574803!
        '
        'lblD28
        '
        Me.lblD28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD28.Height = 0.1968504!
        Me.lblD28.HyperLink = Nothing
        Me.lblD28.Left = 8.933071!
        Me.lblD28.Name = "lblD28"
        Me.lblD28.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD28.Text = ""
        Me.lblD28.Top = 1.281102!
        Me.lblD28.Width = 0.1574803!
        '
        'lblD29
        '
        Me.lblD29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD29.Height = 0.1968504!
        Me.lblD29.HyperLink = Nothing
        Me.lblD29.Left = 9.091337!
        Me.lblD29.Name = "lblD29"
        Me.lblD29.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD29.Text = ""
        Me.lblD29.Top = 1.281102!
        Me.lblD29.Width = 0.1574803!
        '
        'lblD30
        '
        Me.lblD30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD30.Height = 0.1968504!
        Me.lblD30.HyperLink = Nothing
        Me.lblD30.Left = 9.248819!
        Me.lblD30.Name = "lblD30"
        Me.lblD30.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD30.Text = ""
        Me.lblD30.Top = 1.281102!
        Me.lblD30.Width = 0.1574803!
        '
        'lblD31
        '
        Me.lblD31.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD31.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD31.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD31.Height = 0.1968504!
        Me.lblD31.HyperLink = Nothing
        Me.lblD31.Left = 9.4063!
        Me.lblD31.Name = "lblD31"
        Me.lblD31.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD31.Text = ""
        Me.lblD31.Top = 1.281102!
        Me.lblD31.Width = 0.1574803!
        '
        'lblD44
        '
        Me.lblD44.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD44.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD44.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD44.Height = 0.1968504!
        Me.lblD44.HyperLink = Nothing
        Me.lblD44.Left = 11.52519!
        Me.lblD44.Name = "lblD44"
        Me.lblD44.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD44.Text = ""
        Me.lblD44.Top = 1.281102!
        Me.lblD44.Width = 0.1574803!
        '
        'lblD43
        '
        Me.lblD43.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD43.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD43.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD43.Height = 0.1968504!
        Me.lblD43.HyperLink = Nothing
        Me.lblD43.Left = 11.36771!
        Me.lblD43.Name = "lblD43"
        Me.lblD43.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD43.Text = ""
        Me.lblD43.Top = 1.281102!
        Me.lblD43.Width = 0.1574803!
        '
        'lblD42
        '
        Me.lblD42.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD42.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD42.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD42.Height = 0.1968504!
        Me.lblD42.HyperLink = Nothing
        Me.lblD42.Left = 11.13858!
        Me.lblD42.Name = "lblD42"
        Me.lblD42.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD42.Text = ""
        Me.lblD42.Top = 1.281102!
        Me.lblD42.Width = 0.1574803!
        '
        'lblD41
        '
        Me.lblD41.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD41.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD41.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD41.Height = 0.1968504!
        Me.lblD41.HyperLink = Nothing
        Me.lblD41.Left = 10.9811!
        Me.lblD41.Name = "lblD41"
        Me.lblD41.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD41.Text = ""
        Me.lblD41.Top = 1.281102!
        Me.lblD41.Width = 0.1574803!
        '
        'lblD40
        '
        Me.lblD40.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD40.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD40.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD40.Height = 0.1968504!
        Me.lblD40.HyperLink = Nothing
        Me.lblD40.Left = 10.82362!
        Me.lblD40.Name = "lblD40"
        Me.lblD40.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD40.Text = ""
        Me.lblD40.Top = 1.281102!
        Me.lblD40.Width = 0.1574803!
        '
        'lblD39
        '
        Me.lblD39.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD39.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD39.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD39.Height = 0.1968504!
        Me.lblD39.HyperLink = Nothing
        Me.lblD39.Left = 10.66614!
        Me.lblD39.Name = "lblD39"
        Me.lblD39.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD39.Text = ""
        Me.lblD39.Top = 1.281102!
        Me.lblD39.Width = 0.1574803!
        '
        'lblD38
        '
        Me.lblD38.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD38.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD38.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD38.Height = 0.1968504!
        Me.lblD38.HyperLink = Nothing
        Me.lblD38.Left = 10.50866!
        Me.lblD38.Name = "lblD38"
        Me.lblD38.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD38.Text = ""
        Me.lblD38.Top = 1.281102!
        Me.lblD38.Width = 0.1574803!
        '
        'lblD37
        '
        Me.lblD37.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD37.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD37.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD37.Height = 0.1968504!
        Me.lblD37.HyperLink = Nothing
        Me.lblD37.Left = 10.35039!
        Me.lblD37.Name = "lblD37"
        Me.lblD37.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD37.Text = ""
        Me.lblD37.Top = 1.285039!
        Me.lblD37.Width = 0.1574803!
        '
        'lblD36
        '
        Me.lblD36.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD36.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD36.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD36.Height = 0.1968504!
        Me.lblD36.HyperLink = Nothing
        Me.lblD36.Left = 10.19291!
        Me.lblD36.Name = "lblD36"
        Me.lblD36.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD36.Text = ""
        Me.lblD36.Top = 1.281102!
        Me.lblD36.Width = 0.1574803!
        '
        'lblD35
        '
        Me.lblD35.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD35.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD35.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD35.Height = 0.1968504!
        Me.lblD35.HyperLink = Nothing
        Me.lblD35.Left = 10.03622!
        Me.lblD35.Name = "lblD35"
        Me.lblD35.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD35.Text = ""
        Me.lblD35.Top = 1.281102!
        Me.lblD35.Width = 0.1574803!
        '
        'lblD34
        '
        Me.lblD34.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD34.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD34.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD34.Height = 0.1968504!
        Me.lblD34.HyperLink = Nothing
        Me.lblD34.Left = 9.87874!
        Me.lblD34.Name = "lblD34"
        Me.lblD34.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD34.Text = ""
        Me.lblD34.Top = 1.281102!
        Me.lblD34.Width = 0.1574803!
        '
        'lblD33
        '
        Me.lblD33.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD33.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD33.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD33.Height = 0.1968504!
        Me.lblD33.HyperLink = Nothing
        Me.lblD33.Left = 9.72126!
        Me.lblD33.Name = "lblD33"
        Me.lblD33.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD33.Text = ""
        Me.lblD33.Top = 1.281102!
        Me.lblD33.Width = 0.1574803!
        '
        'lblD32
        '
        Me.lblD32.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD32.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD32.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD32.Height = 0.1968504!
        Me.lblD32.HyperLink = Nothing
        Me.lblD32.Left = 9.56378!
        Me.lblD32.Name = "lblD32"
        Me.lblD32.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" &
    "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD32.Text = ""
        Me.lblD32.Top = 1.281102!
        Me.lblD32.Width = 0.1574803!
        '
        'lblOUTSR2
        '
        Me.lblOUTSR2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR2.Height = 0.1968504!
        Me.lblOUTSR2.HyperLink = Nothing
        Me.lblOUTSR2.Left = 9.994485!
        Me.lblOUTSR2.MultiLine = False
        Me.lblOUTSR2.Name = "lblOUTSR2"
        Me.lblOUTSR2.Style = "background-color: White; color: Black; font-family: Arial; font-size: 8.25pt; tex" &
    "t-align: center; text-justify: distribute; vertical-align: middle; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.lblOUTSR2.Text = "100.0 %"
        Me.lblOUTSR2.Top = 0.5897638!
        Me.lblOUTSR2.Width = 1.181102!
        '
        'lblOUTST2
        '
        Me.lblOUTST2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST2.Height = 0.1968504!
        Me.lblOUTST2.HyperLink = Nothing
        Me.lblOUTST2.Left = 9.214961!
        Me.lblOUTST2.MultiLine = False
        Me.lblOUTST2.Name = "lblOUTST2"
        Me.lblOUTST2.Style = "background-color: LightGrey; color: Black; font-family: Arial; font-size: 8.25pt;" &
    " text-align: center; text-justify: distribute; vertical-align: middle; white-spa" &
    "ce: nowrap; ddo-char-set: 0"
        Me.lblOUTST2.Text = "Critical"
        Me.lblOUTST2.Top = 0.5897638!
        Me.lblOUTST2.Width = 0.7874014!
        '
        'lblOUTSR1
        '
        Me.lblOUTSR1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTSR1.Height = 0.1968504!
        Me.lblOUTSR1.HyperLink = Nothing
        Me.lblOUTSR1.Left = 8.039365!
        Me.lblOUTSR1.MultiLine = False
        Me.lblOUTSR1.Name = "lblOUTSR1"
        Me.lblOUTSR1.Style = "background-color: White; color: Black; font-family: Arial; font-size: 8.25pt; tex" &
    "t-align: center; text-justify: distribute; vertical-align: middle; white-space:" &
    " nowrap; ddo-char-set: 0"
        Me.lblOUTSR1.Text = "0 / 0  100.0 %"
        Me.lblOUTSR1.Top = 0.5897638!
        Me.lblOUTSR1.Width = 1.181102!
        '
        'lblOUTST1
        '
        Me.lblOUTST1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOUTST1.Height = 0.1968504!
        Me.lblOUTST1.HyperLink = Nothing
        Me.lblOUTST1.Left = 7.255119!
        Me.lblOUTST1.MultiLine = False
        Me.lblOUTST1.Name = "lblOUTST1"
        Me.lblOUTST1.Style = "background-color: LightGrey; color: Black; font-family: Arial; font-size: 8.25pt;" &
    " text-align: center; text-justify: distribute; vertical-align: middle; white-spa" &
    "ce: nowrap; ddo-char-set: 0"
        Me.lblOUTST1.Text = "Non Critical"
        Me.lblOUTST1.Top = 0.5897638!
        Me.lblOUTST1.Width = 0.7874014!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.chkWorkProc, Me.txtDEPT, Me.txtPIC, Me.txtSMS, Me.chkWorkerD, Me.chkWorkerS, Me.chkWorkerL, Me.txtInterval, Me.txtUnit, Me.txtLast, Me.txtDUE, Me.txtOD, Me.txtPOST, Me.txtECODE, Me.txtICODE, Me.txtItemName, Me.txtOS, Me.txtP1, Me.txtP2, Me.txtP3, Me.txtP4, Me.txtP5, Me.txtP6, Me.txtP7, Me.txtP8, Me.txtP9, Me.txtP10, Me.txtP11, Me.txtP12, Me.txtP13, Me.txtP14, Me.txtP15, Me.txtP16, Me.txtP17, Me.txtP18, Me.txtP19, Me.txtP20, Me.txtP21, Me.txtP22, Me.txtP23, Me.txtP24, Me.txtP25, Me.txtP26, Me.txtP27, Me.txtP28, Me.txtP29, Me.txtP30, Me.txtP31, Me.txtP45, Me.txtP44, Me.txtP43, Me.txtP42, Me.txtP41, Me.txtP40, Me.txtP39, Me.txtP38, Me.txtP37, Me.txtP36, Me.txtP35, Me.txtP34, Me.txtP33, Me.txtP32})
        Me.Detail.Height = 0.472441!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'chkWorkProc
        '
        Me.chkWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkProc.DataField = "WORK_PROC"
        Me.chkWorkProc.Height = 0.472441!
        Me.chkWorkProc.Left = 2.409449!
        Me.chkWorkProc.Name = "chkWorkProc"
        Me.chkWorkProc.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: now" &
    "rap; ddo-char-set: 0"
        Me.chkWorkProc.Text = ""
        Me.chkWorkProc.Top = 0.0!
        Me.chkWorkProc.Width = 0.1968504!
        '
        'txtDEPT
        '
        Me.txtDEPT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtDEPT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.DataField = "DEPT"
        Me.txtDEPT.Height = 0.2362205!
        Me.txtDEPT.Left = 2.606299!
        Me.txtDEPT.MultiLine = False
        Me.txtDEPT.Name = "txtDEPT"
        Me.txtDEPT.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDEPT.Text = "D"
        Me.txtDEPT.Top = 0.0!
        Me.txtDEPT.Width = 0.1574803!
        '
        'txtPIC
        '
        Me.txtPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.DataField = "PIC"
        Me.txtPIC.Height = 0.2362205!
        Me.txtPIC.Left = 2.774804!
        Me.txtPIC.MultiLine = False
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPIC.Text = "1"
        Me.txtPIC.Top = 5.960464E-08!
        Me.txtPIC.Width = 0.1574803!
        '
        'txtSMS
        '
        Me.txtSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.DataField = "SMS"
        Me.txtSMS.Height = 0.2362205!
        Me.txtSMS.Left = 2.606299!
        Me.txtSMS.MultiLine = False
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtSMS.Text = "ABC"
        Me.txtSMS.Top = 0.2362205!
        Me.txtSMS.Width = 0.3149605!
        '
        'chkWorkerD
        '
        Me.chkWorkerD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkerD.DataField = "Worker_D"
        Me.chkWorkerD.Height = 0.2362205!
        Me.chkWorkerD.Left = 2.92126!
        Me.chkWorkerD.Name = "chkWorkerD"
        Me.chkWorkerD.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkWorkerD.Text = ""
        Me.chkWorkerD.Top = 0.0!
        Me.chkWorkerD.Width = 0.1968504!
        '
        'chkWorkerS
        '
        Me.chkWorkerS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkerS.DataField = "Worker_S"
        Me.chkWorkerS.Height = 0.2362205!
        Me.chkWorkerS.Left = 3.11811!
        Me.chkWorkerS.Name = "chkWorkerS"
        Me.chkWorkerS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkWorkerS.Text = ""
        Me.chkWorkerS.Top = 0.0!
        Me.chkWorkerS.Width = 0.1968504!
        '
        'chkWorkerL
        '
        Me.chkWorkerL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkerL.DataField = "Worker_L"
        Me.chkWorkerL.Height = 0.2362205!
        Me.chkWorkerL.Left = 3.314961!
        Me.chkWorkerL.Name = "chkWorkerL"
        Me.chkWorkerL.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkWorkerL.Text = ""
        Me.chkWorkerL.Top = 0.0!
        Me.chkWorkerL.Width = 0.1968504!
        '
        'txtInterval
        '
        Me.txtInterval.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtInterval.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.DataField = "INTERVAL"
        Me.txtInterval.Height = 0.2362205!
        Me.txtInterval.Left = 2.92126!
        Me.txtInterval.MultiLine = False
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.OutputFormat = resources.GetString("txtInterval.OutputFormat")
        Me.txtInterval.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" &
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtInterval.Text = "12,000"
        Me.txtInterval.Top = 0.2362205!
        Me.txtInterval.Width = 0.3937008!
        '
        'txtUnit
        '
        Me.txtUnit.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtUnit.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.DataField = "UNIT"
        Me.txtUnit.Height = 0.2362205!
        Me.txtUnit.Left = 3.314961!
        Me.txtUnit.MultiLine = False
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtUnit.Text = Nothing
        Me.txtUnit.Top = 0.2362205!
        Me.txtUnit.Width = 0.1968504!
        '
        'txtLast
        '
        Me.txtLast.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.DataField = "LAST_DATE"
        Me.txtLast.Height = 0.2362205!
        Me.txtLast.Left = 3.511811!
        Me.txtLast.MultiLine = False
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtLast.Text = "2010/12/25"
        Me.txtLast.Top = 0.0!
        Me.txtLast.Width = 0.6299213!
        '
        'txtDUE
        '
        Me.txtDUE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.DataField = "DUE_DATE"
        Me.txtDUE.Height = 0.2362205!
        Me.txtDUE.Left = 3.511811!
        Me.txtDUE.MultiLine = False
        Me.txtDUE.Name = "txtDUE"
        Me.txtDUE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDUE.Text = Nothing
        Me.txtDUE.Top = 0.2362205!
        Me.txtDUE.Width = 0.6299213!
        '
        'txtOD
        '
        Me.txtOD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.DataField = "OD"
        Me.txtOD.Height = 0.472441!
        Me.txtOD.Left = 4.535433!
        Me.txtOD.Name = "txtOD"
        Me.txtOD.Style = "background-color: White; color: Red; font-family: Lucida Sans Unicode; font-size:" &
    " 11.25pt; font-weight: bold; text-align: center; vertical-align: middle; white-s" &
    "pace: inherit; ddo-char-set: 0"
        Me.txtOD.Text = "∗"
        Me.txtOD.Top = 0.0!
        Me.txtOD.Width = 0.1574803!
        '
        'txtPOST
        '
        Me.txtPOST.DataField = "POST"
        Me.txtPOST.Height = 0.03937006!
        Me.txtPOST.Left = 5.129134!
        Me.txtPOST.MultiLine = False
        Me.txtPOST.Name = "txtPOST"
        Me.txtPOST.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: nowr" &
    "ap; ddo-char-set: 0"
        Me.txtPOST.Text = "P"
        Me.txtPOST.Top = 0.3370079!
        Me.txtPOST.Visible = False
        Me.txtPOST.Width = 0.03937006!
        '
        'txtECODE
        '
        Me.txtECODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtECODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.DataField = "EQUIP_CODE"
        Me.txtECODE.Height = 0.2362205!
        Me.txtECODE.Left = 0.0102365!
        Me.txtECODE.MultiLine = False
        Me.txtECODE.Name = "txtECODE"
        Me.txtECODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" &
    "iddle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECODE.Text = "XXXXXXXX"
        Me.txtECODE.Top = 0.0!
        Me.txtECODE.Width = 0.6299213!
        '
        'txtICODE
        '
        Me.txtICODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtICODE.DataField = "ITEM_CODE"
        Me.txtICODE.Height = 0.2362205!
        Me.txtICODE.Left = 0.0102365!
        Me.txtICODE.MultiLine = False
        Me.txtICODE.Name = "txtICODE"
        Me.txtICODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" &
    "iddle; white-space: nowrap; ddo-char-set: 0"
        Me.txtICODE.Text = Nothing
        Me.txtICODE.Top = 0.2362205!
        Me.txtICODE.Width = 0.6299213!
        '
        'txtItemName
        '
        Me.txtItemName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.CanGrow = False
        Me.txtItemName.DataField = "ITEM_NAME"
        Me.txtItemName.Height = 0.472441!
        Me.txtItemName.Left = 0.6299213!
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 1, 0, 1)
        Me.txtItemName.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: left;" &
    " text-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtItemName.Text = "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtItemName.Top = 0.0!
        Me.txtItemName.Width = 1.771654!
        '
        'txtOS
        '
        Me.txtOS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOS.DataField = "OS"
        Me.txtOS.Height = 0.472441!
        Me.txtOS.Left = 4.141733!
        Me.txtOS.MultiLine = False
        Me.txtOS.Name = "txtOS"
        Me.txtOS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtOS.Text = "30/30"
        Me.txtOS.Top = 0.0!
        Me.txtOS.Width = 0.3937008!
        '
        'txtP1
        '
        Me.txtP1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.DataField = "P1"
        Me.txtP1.Height = 0.472441!
        Me.txtP1.Left = 4.688976!
        Me.txtP1.Name = "txtP1"
        Me.txtP1.Style = resources.GetString("txtP1.Style")
        Me.txtP1.Text = Nothing
        Me.txtP1.Top = 0.0!
        Me.txtP1.Width = 0.1574803!
        '
        'txtP2
        '
        Me.txtP2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.DataField = "P2"
        Me.txtP2.Height = 0.472441!
        Me.txtP2.Left = 4.84252!
        Me.txtP2.Name = "txtP2"
        Me.txtP2.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-w" &
    "eight: bold; text-align: center; vertical-align: middle; white-space: inherit; d" &
    "do-char-set: 0"
        Me.txtP2.Text = Nothing
        Me.txtP2.Top = 0.0!
        Me.txtP2.Width = 0.1574803!
        '
        'txtP3
        '
        Me.txtP3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.DataField = "P3"
        Me.txtP3.Height = 0.472441!
        Me.txtP3.Left = 4.999213!
        Me.txtP3.Name = "txtP3"
        Me.txtP3.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-w" &
    "eight: bold; text-align: center; vertical-align: middle; white-space: inherit; d" &
    "do-char-set: 0"
        Me.txtP3.Text = Nothing
        Me.txtP3.Top = 0.0!
        Me.txtP3.Width = 0.1574803!
        '
        'txtP4
        '
        Me.txtP4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.DataField = "P4"
        Me.txtP4.Height = 0.472441!
        Me.txtP4.Left = 5.153543!
        Me.txtP4.Name = "txtP4"
    End Sub
End Class
