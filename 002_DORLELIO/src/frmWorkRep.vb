Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Printing
Imports DORLELIO.DORLELIODateTime
Imports BackupLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method declared with a Handles clause for one of these controls receive
    ''' its events, and assigning a different instance to such a field moves those handlers onto the
    ''' new control.
    ''' </summary>
    Friend WithEvents txtlConfirmed2By_PS As Label
    Friend WithEvents lblConfirmed2By_PS As Label
    Friend WithEvents chkConfirmed2By_PS As CheckBox
    ''' <summary>
    ''' Being Friend, these controls can be read and changed by any code in the same assembly, not
    ''' only by this form.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents sprCSP_TR2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCSP_TR_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmbNKWR_TR2 As ComboBox
    Friend WithEvents lblShipsComment_TR2 As Label
    Friend WithEvents chkRepairbyShore_TR2 As CheckBox
    Friend WithEvents chkRepairbyShipHand_TR2 As CheckBox
    Friend WithEvents chkPR_TR2 As CheckBox
    Friend WithEvents chkDR_TR2 As CheckBox
    Friend WithEvents chkAllPC_TR2 As CheckBox
    ''' <summary>
    ''' A TextBox holds any string, so code that reads these as numbers must cope with empty or
    ''' non-numeric text.
    ''' </summary>
    Friend WithEvents txtHandWorkingM_TR2 As TextBox
    Friend WithEvents lblHandWorkingM_TR2 As Label
    Friend WithEvents txtHandWorkingH_TR2 As TextBox
    Friend WithEvents lblHandWorkingH_TR2 As Label

    '作業報告の編集モード　0:新規作成　1:キャンセル後の書き戻し

    Private cmnWKDate As Date

    '作業報告のID 新規作成時は、Nothing オープン時は、「m_ReportID」に値がセットされる

    'エクスポート済みかもチェック

    ''' <summary>
    ''' Each table is Nothing until one is assigned. Reading Rows or Columns before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private cmbDT1 As DataTable
    ''' <summary>
    ''' The six tables are separate fields: filling one leaves the others Nothing, so each needs its
    ''' own assignment before use.
    ''' </summary>
    Private cmbDT2 As DataTable
    Private cmbDT3 As DataTable
    Private cmbDT4 As DataTable
    Private cmbDT5 As DataTable
    Private cmbDT6 As DataTable

End Class
