' Wires the main form's btnSN2Link button so that each click passes the rbtnRunH2 radio button's
' checked state to mdlEquipRunHTab.setEquipRunHour.
Imports System.Data.SqlClient
Imports C1.Win.C1Chart
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Excel
Imports DataDynamics.ActiveReports.Export.Pdf
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Security.AccessControl

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub btnSN2Link_Click(sender As System.Object, e As System.EventArgs) Handles btnSN2Link.Click
        ' The first argument is read when the click happens; the second is always True from this
        ' handler.
        Call mdlEquipRunHTab.setEquipRunHour(rbtnRunH2.Checked, True)
    End Sub

End Class
