Imports System.Runtime.InteropServices
Imports System.ComponentModel

Partial Public Class arShortTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'lblM4
        '
        Me.lblM4.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: bo" & _
    "ld; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-s" & _
    "et: 0"
        Me.lblM4.Text = ""
        Me.lblM4.Top = 1.086615!
        Me.lblM4.Width = 0.1574803!
        '
        'lblM5
        '
        Me.lblM5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Height = 0.1968504!
        Me.lblM5.HyperLink = Nothing
        Me.lblM5.Left = 5.311025!
        Me.lblM5.Name = "lblM5"
        Me.lblM5.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM5.Text = ""
        Me.lblM5.Top = 1.086615!
        Me.lblM5.Width = 0.1574803!
        '
        'lblM6
        '
        Me.lblM6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Height = 0.1968504!
        Me.lblM6.HyperLink = Nothing
        Me.lblM6.Left = 5.468504!
        Me.lblM6.Name = "lblM6"
        Me.lblM6.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM6.Text = ""
        Me.lblM6.Top = 1.086615!
        Me.lblM6.Width = 0.1574803!
        '
        'lblM7
        '
        Me.lblM7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Height = 0.1968504!
        Me.lblM7.HyperLink = Nothing
        Me.lblM7.Left = 5.625984!
        Me.lblM7.Name = "lblM7"
        Me.lblM7.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM7.Text = ""
        Me.lblM7.Top = 1.086615!
        Me.lblM7.Width = 0.1574803!
        '
        'lblM8
        '
        Me.lblM8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Height = 0.1968504!
        Me.lblM8.HyperLink = Nothing
        Me.lblM8.Left = 5.783465!
        Me.lblM8.Name = "lblM8"
        Me.lblM8.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM8.Text = ""
        Me.lblM8.Top = 1.086615!
        Me.lblM8.Width = 0.1574803!
        '
        'lblM9
        '
        Me.lblM9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Height = 0.1968504!
        Me.lblM9.HyperLink = Nothing
        Me.lblM9.Left = 5.940946!
        Me.lblM9.Name = "lblM9"
        Me.lblM9.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM9.Text = ""
        Me.lblM9.Top = 1.086615!
        Me.lblM9.Width = 0.1574803!
        '
        'lblM10
        '
        Me.lblM10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Height = 0.1968504!
        Me.lblM10.HyperLink = Nothing
        Me.lblM10.Left = 6.098426!
        Me.lblM10.Name = "lblM10"
        Me.lblM10.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM10.Text = ""
        Me.lblM10.Top = 1.086615!
        Me.lblM10.Width = 0.1574803!
        '
        'lblM11
        '
        Me.lblM11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Height = 0.1968504!
        Me.lblM11.HyperLink = Nothing
        Me.lblM11.Left = 6.255905!
        Me.lblM11.Name = "lblM11"
        Me.lblM11.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM11.Text = ""
        Me.lblM11.Top = 1.086615!
        Me.lblM11.Width = 0.1574803!
        '
        'lblM12
        '
        Me.lblM12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Height = 0.1968504!
        Me.lblM12.HyperLink = Nothing
        Me.lblM12.Left = 6.413386!
        Me.lblM12.Name = "lblM12"
        Me.lblM12.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM12.Text = ""
        Me.lblM12.Top = 1.086615!
        Me.lblM12.Width = 0.1574803!
        '
        'lblM13
        '
        Me.lblM13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM13.Height = 0.1968504!
        Me.lblM13.HyperLink = Nothing
        Me.lblM13.Left = 6.570867!
        Me.lblM13.Name = "lblM13"
        Me.lblM13.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM13.Text = ""
        Me.lblM13.Top = 1.086615!
        Me.lblM13.Width = 0.1574803!
        '
        'lblM14
        '
        Me.lblM14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM14.Height = 0.1968504!
        Me.lblM14.HyperLink = Nothing
        Me.lblM14.Left = 6.728348!
        Me.lblM14.Name = "lblM14"
        Me.lblM14.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM14.Text = ""
        Me.lblM14.Top = 1.086615!
        Me.lblM14.Width = 0.1574803!
        '
        'lblM15
        '
        Me.lblM15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM15.Height = 0.1968504!
        Me.lblM15.HyperLink = Nothing
        Me.lblM15.Left = 6.885827!
        Me.lblM15.Name = "lblM15"
        Me.lblM15.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM15.Text = ""
        Me.lblM15.Top = 1.086615!
        Me.lblM15.Width = 0.1574803!
        '
        'lblM16
        '
        Me.lblM16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM16.Height = 0.1968504!
        Me.lblM16.HyperLink = Nothing
        Me.lblM16.Left = 7.043307!
        Me.lblM16.Name = "lblM16"
        Me.lblM16.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM16.Text = ""
        Me.lblM16.Top = 1.086615!
        Me.lblM16.Width = 0.1574803!
        '
        'lblM17
        '
        Me.lblM17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM17.Height = 0.1968504!
        Me.lblM17.HyperLink = Nothing
        Me.lblM17.Left = 7.200788!
        Me.lblM17.Name = "lblM17"
        Me.lblM17.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM17.Text = ""
        Me.lblM17.Top = 1.086615!
        Me.lblM17.Width = 0.1574803!
        '
        'lblM18
        '
        Me.lblM18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM18.Height = 0.1968504!
        Me.lblM18.HyperLink = Nothing
        Me.lblM18.Left = 7.358269!
        Me.lblM18.Name = "lblM18"
        Me.lblM18.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM18.Text = ""
        Me.lblM18.Top = 1.086615!
        Me.lblM18.Width = 0.1574803!
        '
        'lblM19
        '
        Me.lblM19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM19.Height = 0.1968504!
        Me.lblM19.HyperLink = Nothing
        Me.lblM19.Left = 7.515748!
        Me.lblM19.Name = "lblM19"
        Me.lblM19.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM19.Text = ""
        Me.lblM19.Top = 1.086615!
        Me.lblM19.Width = 0.1574803!
        '
        'lblM20
        '
        Me.lblM20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM20.Height = 0.1968504!
        Me.lblM20.HyperLink = Nothing
        Me.lblM20.Left = 7.673229!
        Me.lblM20.Name = "lblM20"
        Me.lblM20.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM20.Text = ""
        Me.lblM20.Top = 1.086614!
        Me.lblM20.Width = 0.1574803!
        '
        'lblM21
        '
        Me.lblM21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM21.Height = 0.1968504!
        Me.lblM21.HyperLink = Nothing
        Me.lblM21.Left = 7.830709!
        Me.lblM21.Name = "lblM21"
        Me.lblM21.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM21.Text = ""
        Me.lblM21.Top = 1.086615!
        Me.lblM21.Width = 0.1574803!
        '
        'lblM22
        '
        Me.lblM22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM22.Height = 0.1968504!
        Me.lblM22.HyperLink = Nothing
        Me.lblM22.Left = 7.98819!
        Me.lblM22.Name = "lblM22"
        Me.lblM22.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM22.Text = ""
        Me.lblM22.Top = 1.086615!
        Me.lblM22.Width = 0.1574803!
        '
        'lblM23
        '
        Me.lblM23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM23.Height = 0.1968504!
        Me.lblM23.HyperLink = Nothing
        Me.lblM23.Left = 8.14567!
        Me.lblM23.Name = "lblM23"
        Me.lblM23.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM23.Text = ""
        Me.lblM23.Top = 1.086615!
        Me.lblM23.Width = 0.1574803!
        '
        'lblM24
        '
        Me.lblM24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM24.Height = 0.1968504!
        Me.lblM24.HyperLink = Nothing
        Me.lblM24.Left = 8.30315!
        Me.lblM24.Name = "lblM24"
        Me.lblM24.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM24.Text = ""
        Me.lblM24.Top = 1.086615!
        Me.lblM24.Width = 0.1574803!
        '
        'lblM25
        '
        Me.lblM25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM25.Height = 0.1968504!
        Me.lblM25.HyperLink = Nothing
        Me.lblM25.Left = 8.46063!
        Me.lblM25.Name = "lblM25"
        Me.lblM25.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM25.Text = ""
        Me.lblM25.Top = 1.086615!
        Me.lblM25.Width = 0.1574803!
        '
        'lblM26
        '
        Me.lblM26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM26.Height = 0.1968504!
        Me.lblM26.HyperLink = Nothing
        Me.lblM26.Left = 8.618111!
        Me.lblM26.Name = "lblM26"
        Me.lblM26.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM26.Text = ""
        Me.lblM26.Top = 1.086615!
        Me.lblM26.Width = 0.1574803!
        '
        'lblM27
        '
        Me.lblM27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM27.Height = 0.1968504!
        Me.lblM27.HyperLink = Nothing
        Me.lblM27.Left = 8.775591!
        Me.lblM27.Name = "lblM27"
        Me.lblM27.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM27.Text = ""
        Me.lblM27.Top = 1.086615!
        Me.lblM27.Width = 0.1574803!
        '
        'lblM28
        '
        Me.lblM28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM28.Height = 0.1968504!
        Me.lblM28.HyperLink = Nothing
        Me.lblM28.Left = 8.933071!
        Me.lblM28.Name = "lblM28"
        Me.lblM28.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM28.Text = ""
        Me.lblM28.Top = 1.086615!
        Me.lblM28.Width = 0.1574803!
        '
        'lblM29
        '
        Me.lblM29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM29.Height = 0.1968504!
        Me.lblM29.HyperLink = Nothing
        Me.lblM29.Left = 9.090551!
        Me.lblM29.Name = "lblM29"
        Me.lblM29.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM29.Text = ""
        Me.lblM29.Top = 1.086615!
        Me.lblM29.Width = 0.1574803!
        '
        'lblM30
        '
        Me.lblM30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM30.Height = 0.1968504!
        Me.lblM30.HyperLink = Nothing
        Me.lblM30.Left = 9.248032!
        Me.lblM30.Name = "lblM30"
        Me.lblM30.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM30.Text = ""
        Me.lblM30.Top = 1.086615!
        Me.lblM30.Width = 0.1574803!
        '
        'lblM31
        '
        Me.lblM31.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM31.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM31.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM31.Height = 0.1968504!
        Me.lblM31.HyperLink = Nothing
        Me.lblM31.Left = 9.405512!
        Me.lblM31.Name = "lblM31"
        Me.lblM31.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM31.Text = ""
        Me.lblM31.Top = 1.086615!
        Me.lblM31.Width = 0.1574803!
        '
        'lblM44
        '
        Me.lblM44.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM44.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM44.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM44.Height = 0.1968504!
        Me.lblM44.HyperLink = Nothing
        Me.lblM44.Left = 11.52519!
        Me.lblM44.Name = "lblM44"
        Me.lblM44.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM44.Text = ""
        Me.lblM44.Top = 1.086614!
        Me.lblM44.Width = 0.1574803!
        '
        'lblM43
        '
        Me.lblM43.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM43.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM43.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM43.Height = 0.1968504!
        Me.lblM43.HyperLink = Nothing
        Me.lblM43.Left = 11.36693!
        Me.lblM43.Name = "lblM43"
        Me.lblM43.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM43.Text = ""
        Me.lblM43.Top = 1.086615!
        Me.lblM43.Width = 0.1574803!
        '
        'lblM42
        '
        Me.lblM42.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM42.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM42.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM42.Height = 0.1968504!
        Me.lblM42.HyperLink = Nothing
        Me.lblM42.Left = 11.1378!
        Me.lblM42.Name = "lblM42"
        Me.lblM42.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM42.Text = ""
        Me.lblM42.Top = 1.086615!
        Me.lblM42.Width = 0.1574803!
        '
        'lblM41
        '
        Me.lblM41.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM41.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM41.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM41.Height = 0.1968504!
        Me.lblM41.HyperLink = Nothing
        Me.lblM41.Left = 10.98032!
        Me.lblM41.Name = "lblM41"
        Me.lblM41.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM41.Text = ""
        Me.lblM41.Top = 1.086615!
        Me.lblM41.Width = 0.1574803!
        '
        'lblM40
        '
        Me.lblM40.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM40.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM40.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM40.Height = 0.1968504!
        Me.lblM40.HyperLink = Nothing
        Me.lblM40.Left = 10.82284!
        Me.lblM40.Name = "lblM40"
        Me.lblM40.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM40.Text = ""
        Me.lblM40.Top = 1.086615!
        Me.lblM40.Width = 0.1574803!
        '
        'lblM39
        '
        Me.lblM39.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM39.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM39.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM39.Height = 0.1968504!
        Me.lblM39.HyperLink = Nothing
        Me.lblM39.Left = 10.66536!
        Me.lblM39.Name = "lblM39"
        Me.lblM39.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM39.Text = ""
        Me.lblM39.Top = 1.086615!
        Me.lblM39.Width = 0.1574803!
        '
        'lblM38
        '
        Me.lblM38.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM38.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM38.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM38.Height = 0.1968504!
        Me.lblM38.HyperLink = Nothing
        Me.lblM38.Left = 10.50788!
        Me.lblM38.Name = "lblM38"
        Me.lblM38.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM38.Text = ""
        Me.lblM38.Top = 1.086615!
        Me.lblM38.Width = 0.1574803!
        '
        'lblM37
        '
        Me.lblM37.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM37.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM37.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM37.Height = 0.1968504!
        Me.lblM37.HyperLink = Nothing
        Me.lblM37.Left = 10.3504!
        Me.lblM37.Name = "lblM37"
        Me.lblM37.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM37.Text = ""
        Me.lblM37.Top = 1.086615!
        Me.lblM37.Width = 0.1574803!
        '
        'lblM36
        '
        Me.lblM36.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM36.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM36.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM36.Height = 0.1968504!
        Me.lblM36.HyperLink = Nothing
        Me.lblM36.Left = 10.19291!
        Me.lblM36.Name = "lblM36"
        Me.lblM36.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM36.Text = ""
        Me.lblM36.Top = 1.086614!
        Me.lblM36.Width = 0.1574803!
        '
        'lblM35
        '
        Me.lblM35.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM35.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM35.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM35.Height = 0.1968504!
        Me.lblM35.HyperLink = Nothing
        Me.lblM35.Left = 10.03544!
        Me.lblM35.Name = "lblM35"
        Me.lblM35.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM35.Text = ""
        Me.lblM35.Top = 1.086615!
        Me.lblM35.Width = 0.1574803!
        '
        'lblM34
        '
        Me.lblM34.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM34.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM34.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM34.Height = 0.1968504!
        Me.lblM34.HyperLink = Nothing
        Me.lblM34.Left = 9.877953!
        Me.lblM34.Name = "lblM34"
        Me.lblM34.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM34.Text = ""
        Me.lblM34.Top = 1.086615!
        Me.lblM34.Width = 0.1574803!
        '
        'lblM33
        '
        Me.lblM33.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM33.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM33.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM33.Height = 0.1968504!
        Me.lblM33.HyperLink = Nothing
        Me.lblM33.Left = 9.720472!
        Me.lblM33.Name = "lblM33"
        Me.lblM33.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM33.Text = ""
        Me.lblM33.Top = 1.086615!
        Me.lblM33.Width = 0.1574803!
        '
        'lblM32
        '
        Me.lblM32.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM32.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM32.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM32.Height = 0.1968504!
        Me.lblM32.HyperLink = Nothing
        Me.lblM32.Left = 9.562992!
        Me.lblM32.Name = "lblM32"
        Me.lblM32.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: b" & _
    "old; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char-" & _
    "set: 0"
        Me.lblM32.Text = ""
        Me.lblM32.Top = 1.086615!
        Me.lblM32.Width = 0.1574803!
        '
        'lblD1
        '
        Me.lblD1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD1.Height = 0.1968504!
        Me.lblD1.HyperLink = Nothing
        Me.lblD1.Left = 4.689764!
        Me.lblD1.Name = "lblD1"
        Me.lblD1.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; text-justify: auto; vertical-align: top; white-space: nowr" & _
    "ap; ddo-char-set: 0"
        Me.lblD1.Text = "31"
        Me.lblD1.Top = 1.281102!
        Me.lblD1.Width = 0.1574803!
        '
        'lblD2
        '
        Me.lblD2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD2.Height = 0.1968504!
        Me.lblD2.HyperLink = Nothing
        Me.lblD2.Left = 4.843307!
        Me.lblD2.Name = "lblD2"
        Me.lblD2.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD2.Text = "10"
        Me.lblD2.Top = 1.281102!
        Me.lblD2.Width = 0.1574803!
        '
        'lblD3
        '
        Me.lblD3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD3.Height = 0.1968504!
        Me.lblD3.HyperLink = Nothing
        Me.lblD3.Left = 5.000788!
        Me.lblD3.Name = "lblD3"
        Me.lblD3.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD3.Text = ""
        Me.lblD3.Top = 1.281102!
        Me.lblD3.Width = 0.1574803!
        '
        'lblD4
        '
        Me.lblD4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD4.Height = 0.1968504!
        Me.lblD4.HyperLink = Nothing
        Me.lblD4.Left = 5.154331!
        Me.lblD4.Name = "lblD4"
        Me.lblD4.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD4.Text = ""
        Me.lblD4.Top = 1.281102!
        Me.lblD4.Width = 0.1574802!
        '
        'lblD5
        '
        Me.lblD5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD5.Height = 0.1968504!
        Me.lblD5.HyperLink = Nothing
        Me.lblD5.Left = 5.311811!
        Me.lblD5.Name = "lblD5"
        Me.lblD5.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD5.Text = ""
        Me.lblD5.Top = 1.281102!
        Me.lblD5.Width = 0.1574803!
        '
        'lblD6
        '
        Me.lblD6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD6.Height = 0.1968504!
        Me.lblD6.HyperLink = Nothing
        Me.lblD6.Left = 5.469292!
        Me.lblD6.Name = "lblD6"
        Me.lblD6.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD6.Text = ""
        Me.lblD6.Top = 1.281102!
        Me.lblD6.Width = 0.1574803!
        '
        'lblD7
        '
        Me.lblD7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD7.Height = 0.1968504!
        Me.lblD7.HyperLink = Nothing
        Me.lblD7.Left = 5.626772!
        Me.lblD7.Name = "lblD7"
        Me.lblD7.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD7.Text = ""
        Me.lblD7.Top = 1.281102!
        Me.lblD7.Width = 0.1574803!
        '
        'lblD8
        '
        Me.lblD8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD8.Height = 0.1968504!
        Me.lblD8.HyperLink = Nothing
        Me.lblD8.Left = 5.784252!
        Me.lblD8.Name = "lblD8"
        Me.lblD8.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD8.Text = ""
        Me.lblD8.Top = 1.281102!
        Me.lblD8.Width = 0.1574803!
        '
        'lblD9
        '
        Me.lblD9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD9.Height = 0.1968504!
        Me.lblD9.HyperLink = Nothing
        Me.lblD9.Left = 5.941732!
        Me.lblD9.Name = "lblD9"
        Me.lblD9.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD9.Text = ""
        Me.lblD9.Top = 1.281102!
        Me.lblD9.Width = 0.1574803!
        '
        'lblD10
        '
        Me.lblD10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD10.Height = 0.1968504!
        Me.lblD10.HyperLink = Nothing
        Me.lblD10.Left = 6.099213!
        Me.lblD10.Name = "lblD10"
        Me.lblD10.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD10.Text = ""
        Me.lblD10.Top = 1.281102!
        Me.lblD10.Width = 0.1574803!
        '
        'lblD11
        '
        Me.lblD11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD11.Height = 0.1968504!
        Me.lblD11.HyperLink = Nothing
        Me.lblD11.Left = 6.255906!
        Me.lblD11.Name = "lblD11"
        Me.lblD11.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD11.Text = ""
        Me.lblD11.Top = 1.281102!
        Me.lblD11.Width = 0.1574803!
        '
        'lblD12
        '
        Me.lblD12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD12.Height = 0.1968504!
        Me.lblD12.HyperLink = Nothing
        Me.lblD12.Left = 6.414173!
        Me.lblD12.Name = "lblD12"
        Me.lblD12.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD12.Text = ""
        Me.lblD12.Top = 1.281102!
        Me.lblD12.Width = 0.1574803!
        '
        'lblD13
        '
        Me.lblD13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD13.Height = 0.1968504!
        Me.lblD13.HyperLink = Nothing
        Me.lblD13.Left = 6.571653!
        Me.lblD13.Name = "lblD13"
        Me.lblD13.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD13.Text = ""
        Me.lblD13.Top = 1.281102!
        Me.lblD13.Width = 0.1574803!
        '
        'lblD14
        '
        Me.lblD14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD14.Height = 0.1968504!
        Me.lblD14.HyperLink = Nothing
        Me.lblD14.Left = 6.729134!
        Me.lblD14.Name = "lblD14"
        Me.lblD14.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD14.Text = ""
        Me.lblD14.Top = 1.281102!
        Me.lblD14.Width = 0.1574803!
        '
        'lblD15
        '
        Me.lblD15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD15.Height = 0.1968504!
        Me.lblD15.HyperLink = Nothing
        Me.lblD15.Left = 6.886615!
        Me.lblD15.Name = "lblD15"
        Me.lblD15.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD15.Text = ""
        Me.lblD15.Top = 1.281102!
        Me.lblD15.Width = 0.1574803!
        '
        'lblD16
        '
        Me.lblD16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD16.Height = 0.1968504!
        Me.lblD16.HyperLink = Nothing
        Me.lblD16.Left = 7.044095!
        Me.lblD16.Name = "lblD16"
        Me.lblD16.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD16.Text = ""
        Me.lblD16.Top = 1.281102!
        Me.lblD16.Width = 0.1574803!
        '
        'lblD17
        '
        Me.lblD17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD17.Height = 0.1968504!
        Me.lblD17.HyperLink = Nothing
        Me.lblD17.Left = 7.201575!
        Me.lblD17.Name = "lblD17"
        Me.lblD17.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bold" & _
    "; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD17.Text = ""
        Me.lblD17.Top = 1.281102!
    End Sub

End Class
