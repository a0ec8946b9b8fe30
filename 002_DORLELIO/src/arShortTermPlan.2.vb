Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class arShortTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0
    ''' <summary>
    ''' 64-bit, so running totals can pass the Integer limit without overflowing.
    ''' </summary>
    Private wTpln As Int64 = 0
    Private wTcnt As Int64 = 0
    ''' <summary>
    ''' Evaluated once per report instance, before InitializeComponent runs in the constructor.
    ''' </summary>
    Private m_SMSC As String = getCriticalCode()

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
