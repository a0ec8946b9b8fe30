' Part of the frmWorkProc form that disposes its designer components, declares a due-date label,
' date picker and check box with event wiring, and holds a shared logger plus private string,
' numeric, flag, date, short and DataTable fields that other parts of the class can read and set.
Imports FarPoint.Win.Spread.CellType
Imports DORLELIO.clsGV

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), and skipped
            ' when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls' events.
    ''' </summary>
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents dtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkPointedI As System.Windows.Forms.CheckBox

    '2020.03.06 Added Start
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private OldItemCode As String
    Private OldItemName As String
    Private OldInterval As Long
    Private OldUnit As String
    Private OldDept As String
    Private OldPIC As String
    Private OldSMS1 As String
    Private OldSMS2 As String
    Private OldSMS3 As String
    Private OldDryDock As Boolean
    Private OldShipsCrew As Boolean
    Private OldPortHelper As Boolean
    Private OldProcedure As String
    ''' <summary>
    ''' Date is a value type, so this field holds Date.MinValue until it is assigned, while the
    ''' String fields start as Nothing.
    ''' </summary>
    Private OldDueDate As Date
    Private OldPointedInspector As Boolean 'V1.2.5.2 지정검사 설정 관련
    '2020.03.06 Addend End

    Private EditType As Short
    Private EditMode As Short

    Private cmbDT1 As System.Data.DataTable
    Private cmbDT2 As System.Data.DataTable
    Private cmbDT3 As System.Data.DataTable
    Private cmbDT4 As System.Data.DataTable

End Class
