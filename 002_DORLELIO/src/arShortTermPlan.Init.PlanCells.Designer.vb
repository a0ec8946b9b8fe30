Partial Public Class arShortTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.txtP4.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP4.Text = Nothing
        Me.txtP4.Top = 0.0!
        Me.txtP4.Width = 0.1574803!
        '
        'txtP5
        '
        Me.txtP5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.DataField = "P5"
        Me.txtP5.Height = 0.472441!
        Me.txtP5.Left = 5.311025!
        Me.txtP5.Name = "txtP5"
        Me.txtP5.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP5.Text = Nothing
        Me.txtP5.Top = 0.0!
        Me.txtP5.Width = 0.1574803!
        '
        'txtP6
        '
        Me.txtP6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.DataField = "P6"
        Me.txtP6.Height = 0.472441!
        Me.txtP6.Left = 5.468504!
        Me.txtP6.Name = "txtP6"
        Me.txtP6.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP6.Text = Nothing
        Me.txtP6.Top = 0.0!
        Me.txtP6.Width = 0.1574803!
        '
        'txtP7
        '
        Me.txtP7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.DataField = "P7"
        Me.txtP7.Height = 0.472441!
        Me.txtP7.Left = 5.625983!
        Me.txtP7.Name = "txtP7"
        Me.txtP7.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP7.Text = Nothing
        Me.txtP7.Top = 0.0!
        Me.txtP7.Width = 0.1574803!
        '
        'txtP8
        '
        Me.txtP8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.DataField = "P8"
        Me.txtP8.Height = 0.472441!
        Me.txtP8.Left = 5.783464!
        Me.txtP8.Name = "txtP8"
        Me.txtP8.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP8.Text = Nothing
        Me.txtP8.Top = 0.0!
        Me.txtP8.Width = 0.1574803!
        '
        'txtP9
        '
        Me.txtP9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.DataField = "P9"
        Me.txtP9.Height = 0.472441!
        Me.txtP9.Left = 5.940946!
        Me.txtP9.Name = "txtP9"
        Me.txtP9.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP9.Text = Nothing
        Me.txtP9.Top = 0.0!
        Me.txtP9.Width = 0.1574803!
        '
        'txtP10
        '
        Me.txtP10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.DataField = "P10"
        Me.txtP10.Height = 0.472441!
        Me.txtP10.Left = 6.098426!
        Me.txtP10.Name = "txtP10"
        Me.txtP10.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP10.Text = Nothing
        Me.txtP10.Top = 0.0!
        Me.txtP10.Width = 0.1574803!
        '
        'txtP11
        '
        Me.txtP11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.DataField = "P11"
        Me.txtP11.Height = 0.472441!
        Me.txtP11.Left = 6.255904!
        Me.txtP11.Name = "txtP11"
        Me.txtP11.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP11.Text = Nothing
        Me.txtP11.Top = 0.0!
        Me.txtP11.Width = 0.1574803!
        '
        'txtP12
        '
        Me.txtP12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.DataField = "P12"
        Me.txtP12.Height = 0.472441!
        Me.txtP12.Left = 6.413385!
        Me.txtP12.Name = "txtP12"
        Me.txtP12.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP12.Text = Nothing
        Me.txtP12.Top = 0.0!
        Me.txtP12.Width = 0.1574803!
        '
        'txtP13
        '
        Me.txtP13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP13.DataField = "P13"
        Me.txtP13.Height = 0.472441!
        Me.txtP13.Left = 6.570867!
        Me.txtP13.Name = "txtP13"
        Me.txtP13.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP13.Text = Nothing
        Me.txtP13.Top = 0.0!
        Me.txtP13.Width = 0.1574803!
        '
        'txtP14
        '
        Me.txtP14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP14.DataField = "P14"
        Me.txtP14.Height = 0.472441!
        Me.txtP14.Left = 6.728348!
        Me.txtP14.Name = "txtP14"
        Me.txtP14.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP14.Text = Nothing
        Me.txtP14.Top = 0.0!
        Me.txtP14.Width = 0.1574803!
        '
        'txtP15
        '
        Me.txtP15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP15.DataField = "P15"
        Me.txtP15.Height = 0.472441!
        Me.txtP15.Left = 6.885827!
        Me.txtP15.Name = "txtP15"
        Me.txtP15.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP15.Text = Nothing
        Me.txtP15.Top = 0.0!
        Me.txtP15.Width = 0.1574803!
        '
        'txtP16
        '
        Me.txtP16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP16.DataField = "P16"
        Me.txtP16.Height = 0.472441!
        Me.txtP16.Left = 7.043306!
        Me.txtP16.Name = "txtP16"
        Me.txtP16.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP16.Text = Nothing
        Me.txtP16.Top = 0.0!
        Me.txtP16.Width = 0.1574803!
        '
        'txtP17
        '
        Me.txtP17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP17.DataField = "P17"
        Me.txtP17.Height = 0.472441!
        Me.txtP17.Left = 7.200788!
        Me.txtP17.Name = "txtP17"
        Me.txtP17.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP17.Text = Nothing
        Me.txtP17.Top = 0.0!
        Me.txtP17.Width = 0.1574803!
        '
        'txtP18
        '
        Me.txtP18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP18.DataField = "P18"
        Me.txtP18.Height = 0.472441!
        Me.txtP18.Left = 7.358269!
        Me.txtP18.Name = "txtP18"
        Me.txtP18.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP18.Text = Nothing
        Me.txtP18.Top = 0.0!
        Me.txtP18.Width = 0.1574803!
        '
        'txtP19
        '
        Me.txtP19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP19.DataField = "P19"
        Me.txtP19.Height = 0.472441!
        Me.txtP19.Left = 7.515748!
        Me.txtP19.Name = "txtP19"
        Me.txtP19.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP19.Text = Nothing
        Me.txtP19.Top = 0.0!
        Me.txtP19.Width = 0.1574803!
        '
        'txtP20
        '
        Me.txtP20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP20.DataField = "P20"
        Me.txtP20.Height = 0.472441!
        Me.txtP20.Left = 7.673228!
        Me.txtP20.Name = "txtP20"
        Me.txtP20.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP20.Text = Nothing
        Me.txtP20.Top = 0.0!
        Me.txtP20.Width = 0.1574803!
        '
        'txtP21
        '
        Me.txtP21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP21.DataField = "P21"
        Me.txtP21.Height = 0.472441!
        Me.txtP21.Left = 7.830709!
        Me.txtP21.Name = "txtP21"
        Me.txtP21.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP21.Text = Nothing
        Me.txtP21.Top = 0.0!
        Me.txtP21.Width = 0.1574803!
        '
        'txtP22
        '
        Me.txtP22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP22.DataField = "P22"
        Me.txtP22.Height = 0.472441!
        Me.txtP22.Left = 7.98819!
        Me.txtP22.Name = "txtP22"
        Me.txtP22.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP22.Text = Nothing
        Me.txtP22.Top = 0.0!
        Me.txtP22.Width = 0.1574803!
        '
        'txtP23
        '
        Me.txtP23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP23.DataField = "P23"
        Me.txtP23.Height = 0.472441!
        Me.txtP23.Left = 8.14567!
        Me.txtP23.Name = "txtP23"
        Me.txtP23.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP23.Text = Nothing
        Me.txtP23.Top = 0.0!
        Me.txtP23.Width = 0.1574803!
        '
        'txtP24
        '
        Me.txtP24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP24.DataField = "P24"
        Me.txtP24.Height = 0.472441!
        Me.txtP24.Left = 8.30315!
        Me.txtP24.Name = "txtP24"
        Me.txtP24.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP24.Text = Nothing
        Me.txtP24.Top = 0.0!
        Me.txtP24.Width = 0.1574803!
        '
        'txtP25
        '
        Me.txtP25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP25.DataField = "P25"
        Me.txtP25.Height = 0.472441!
        Me.txtP25.Left = 8.46063!
        Me.txtP25.Name = "txtP25"
        Me.txtP25.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP25.Text = Nothing
        Me.txtP25.Top = 0.0!
        Me.txtP25.Width = 0.1574803!
        '
        'txtP26
        '
        Me.txtP26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP26.DataField = "P26"
        Me.txtP26.Height = 0.472441!
        Me.txtP26.Left = 8.618111!
        Me.txtP26.Name = "txtP26"
        Me.txtP26.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP26.Text = Nothing
        Me.txtP26.Top = 0.0!
        Me.txtP26.Width = 0.1574803!
        '
        'txtP27
        '
        Me.txtP27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP27.DataField = "P27"
        Me.txtP27.Height = 0.472441!
        Me.txtP27.Left = 8.775591!
        Me.txtP27.Name = "txtP27"
        Me.txtP27.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP27.Text = Nothing
        Me.txtP27.Top = 0.0!
        Me.txtP27.Width = 0.1574803!
        '
        'txtP28
        '
        Me.txtP28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP28.DataField = "P28"
        Me.txtP28.Height = 0.472441!
        Me.txtP28.Left = 8.933071!
        Me.txtP28.Name = "txtP28"
        Me.txtP28.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP28.Text = Nothing
        Me.txtP28.Top = 0.0!
        Me.txtP28.Width = 0.1574803!
        '
        'txtP29
        '
        Me.txtP29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP29.DataField = "P29"
        Me.txtP29.Height = 0.472441!
        Me.txtP29.Left = 9.090551!
        Me.txtP29.Name = "txtP29"
        Me.txtP29.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP29.Text = Nothing
        Me.txtP29.Top = 0.0!
        Me.txtP29.Width = 0.1574803!
        '
        'txtP30
        '
        Me.txtP30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP30.DataField = "P30"
        Me.txtP30.Height = 0.472441!
        Me.txtP30.Left = 9.248032!
        Me.txtP30.Name = "txtP30"
        Me.txtP30.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP30.Text = Nothing
        Me.txtP30.Top = 0.0!
        Me.txtP30.Width = 0.1574803!
        '
        'txtP31
        '
        Me.txtP31.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP31.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP31.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP31.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP31.DataField = "P31"
        Me.txtP31.Height = 0.472441!
        Me.txtP31.Left = 9.405512!
        Me.txtP31.Name = "txtP31"
        Me.txtP31.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP31.Text = Nothing
        Me.txtP31.Top = 0.0!
        Me.txtP31.Width = 0.1574803!
        '
        'txtP45
        '
        Me.txtP45.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP45.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP45.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP45.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP45.DataField = "P45"
        Me.txtP45.Height = 0.472441!
        Me.txtP45.Left = 11.69213!
        Me.txtP45.Name = "txtP45"
        Me.txtP45.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP45.Text = Nothing
        Me.txtP45.Top = 0.0!
        Me.txtP45.Width = 0.1574803!
        '
        'txtP44
        '
        Me.txtP44.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP44.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP44.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP44.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP44.DataField = "P44"
        Me.txtP44.Height = 0.472441!
        Me.txtP44.Left = 11.53465!
        Me.txtP44.Name = "txtP44"
        Me.txtP44.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP44.Text = Nothing
        Me.txtP44.Top = 0.0!
        Me.txtP44.Width = 0.1574803!
        '
        'txtP43
        '
        Me.txtP43.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP43.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP43.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP43.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP43.DataField = "P43"
        Me.txtP43.Height = 0.472441!
        Me.txtP43.Left = 11.37717!
        Me.txtP43.Name = "txtP43"
        Me.txtP43.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP43.Text = Nothing
        Me.txtP43.Top = 0.0!
        Me.txtP43.Width = 0.1574803!
        '
        'txtP42
        '
        Me.txtP42.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP42.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP42.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP42.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP42.DataField = "P42"
        Me.txtP42.Height = 0.472441!
        Me.txtP42.Left = 11.1378!
        Me.txtP42.Name = "txtP42"
        Me.txtP42.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP42.Text = Nothing
        Me.txtP42.Top = 0.0!
        Me.txtP42.Width = 0.1574803!
        '
        'txtP41
        '
        Me.txtP41.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP41.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP41.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP41.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP41.DataField = "P41"
        Me.txtP41.Height = 0.472441!
        Me.txtP41.Left = 10.98032!
        Me.txtP41.Name = "txtP41"
        Me.txtP41.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP41.Text = Nothing
        Me.txtP41.Top = 0.0!
        Me.txtP41.Width = 0.1574803!
        '
        'txtP40
        '
        Me.txtP40.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP40.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP40.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP40.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP40.DataField = "P40"
        Me.txtP40.Height = 0.472441!
        Me.txtP40.Left = 10.82284!
        Me.txtP40.Name = "txtP40"
        Me.txtP40.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP40.Text = Nothing
        Me.txtP40.Top = 0.0!
        Me.txtP40.Width = 0.1574803!
        '
        'txtP39
        '
        Me.txtP39.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP39.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP39.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP39.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP39.DataField = "P39"
        Me.txtP39.Height = 0.472441!
        Me.txtP39.Left = 10.66536!
        Me.txtP39.Name = "txtP39"
        Me.txtP39.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP39.Text = Nothing
        Me.txtP39.Top = 0.0!
        Me.txtP39.Width = 0.1574803!
        '
        'txtP38
        '
        Me.txtP38.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP38.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP38.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP38.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP38.DataField = "P38"
        Me.txtP38.Height = 0.472441!
        Me.txtP38.Left = 10.50788!
        Me.txtP38.Name = "txtP38"
        Me.txtP38.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP38.Text = Nothing
        Me.txtP38.Top = 0.0!
        Me.txtP38.Width = 0.1574803!
        '
        'txtP37
        '
        Me.txtP37.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP37.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP37.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP37.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP37.DataField = "P37"
        Me.txtP37.Height = 0.472441!
        Me.txtP37.Left = 10.3504!
        Me.txtP37.Name = "txtP37"
        Me.txtP37.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP37.Text = Nothing
        Me.txtP37.Top = 0.0!
        Me.txtP37.Width = 0.1574803!
        '
        'txtP36
        '
        Me.txtP36.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP36.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP36.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP36.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP36.DataField = "P36"
        Me.txtP36.Height = 0.472441!
        Me.txtP36.Left = 10.19292!
        Me.txtP36.Name = "txtP36"
        Me.txtP36.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP36.Text = Nothing
        Me.txtP36.Top = 0.0!
        Me.txtP36.Width = 0.1574803!
        '
        'txtP35
        '
        Me.txtP35.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP35.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP35.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP35.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP35.DataField = "P35"
        Me.txtP35.Height = 0.472441!
        Me.txtP35.Left = 10.03544!
        Me.txtP35.Name = "txtP35"
        Me.txtP35.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP35.Text = Nothing
        Me.txtP35.Top = 0.0!
        Me.txtP35.Width = 0.1574803!
        '
        'txtP34
        '
        Me.txtP34.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP34.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP34.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP34.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP34.DataField = "P34"
        Me.txtP34.Height = 0.472441!
        Me.txtP34.Left = 9.877953!
        Me.txtP34.Name = "txtP34"
        Me.txtP34.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP34.Text = Nothing
        Me.txtP34.Top = 0.0!
        Me.txtP34.Width = 0.1574803!
        '
        'txtP33
        '
        Me.txtP33.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP33.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP33.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP33.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP33.DataField = "P33"
        Me.txtP33.Height = 0.472441!
        Me.txtP33.Left = 9.720472!
        Me.txtP33.Name = "txtP33"
        Me.txtP33.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP33.Text = Nothing
        Me.txtP33.Top = 0.0!
        Me.txtP33.Width = 0.1574803!
        '
        'txtP32
        '
        Me.txtP32.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP32.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP32.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP32.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP32.DataField = "P32"
        Me.txtP32.Height = 0.472441!
        Me.txtP32.Left = 9.562983!
        Me.txtP32.Name = "txtP32"
        Me.txtP32.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9pt; font-weigh" & _
            "t: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-ch" & _
            "ar-set: 0"
        Me.txtP32.Text = Nothing
        Me.txtP32.Top = 0.0!
        Me.txtP32.Width = 0.1574803!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblLorrora, Me.lblPAGE, Me.Label1, Me.Label2, Me.lblTotal, Me.txtTotal})
        Me.PageFooter.Height = 0.472441!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblLorrora
        '
        Me.lblLorrora.Height = 0.1968504!
        Me.lblLorrora.HyperLink = Nothing
        Me.lblLorrora.Left = 0.0!
        Me.lblLorrora.MultiLine = False
        Me.lblLorrora.Name = "lblLorrora"
        Me.lblLorrora.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; vertical" & _
            "-align: middle; white-space: nowrap"
        Me.lblLorrora.Text = "LORRORA"
        Me.lblLorrora.Top = 0.2251969!
        Me.lblLorrora.Width = 3.937008!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.1574804!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 5.225197!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; vert" & _
            "ical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.264567!
        Me.lblPAGE.Width = 0.5511808!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574804!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.107088!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; tex" & _
            "t-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.264567!
        Me.Label1.Width = 0.1181107!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.776372!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; tex" & _
            "t-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.264567!
        Me.Label2.Width = 0.1181102!
        '
        'lblTotal
        '
        Me.lblTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Height = 0.1968504!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 3.594488!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0.0!
        Me.lblTotal.Width = 0.6299213!
        '
        'txtTotal
        '
        Me.txtTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Height = 0.1968504!
        Me.txtTotal.Left = 4.224409!
        Me.txtTotal.MultiLine = False
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: center;" & _
            " vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotal.Text = "0 / 0"
        Me.txtTotal.Top = 0.0!
        Me.txtTotal.Width = 0.7874016!
        '
        'arShortTermPlan
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.31932!
        Me.Sections.Add(Me.PageHeader)
    End Sub

End Class
