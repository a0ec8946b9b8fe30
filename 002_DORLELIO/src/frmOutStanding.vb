' Holds the designer-managed part of a Windows form: a component container, panels, buttons, a
' save dialog, a progress bar, a label and a FarPoint spread grid with two sheet views. It also
' holds one shared log4net logger and three private fields. Dispose releases the component
' container before the base form.
Imports log4net
Imports System.Reflection
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOutStanding
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's disposal run even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, and are skipped when the
            ' container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveExcel As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMSG As System.Windows.Forms.Label
    Friend WithEvents sprOutStandg As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView0 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnPreview As System.Windows.Forms.Button

    ''' <summary>
    ''' One logger serves every instance, named after the type that GetCurrentMethod resolves at run
    ''' time.
    ''' </summary>
    Private Shared ReadOnly log As ILog =
      LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    Dim frmIni As Boolean
    Dim arFCnt As Long
    Private arField() As S_AFLD
End Class
