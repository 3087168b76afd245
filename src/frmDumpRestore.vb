' Designer half of a DotNetBar Office-style form: it declares the form's buttons, check boxes,
' radio buttons and panels, disposes its components container, and holds form-level state for a
' thread list, backup settings and three thread counters.
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.IO.Compression

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDumpRestore
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components container
        ' throws.
        Try
            ' components is Nothing when no designer components were added, and disposing is False
            ' on the finalizer path, where managed objects must not be touched.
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
    ''' WithEvents lets handlers with Handles clauses attach to these controls.
    ''' </summary>
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ChkGubun As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents 전체DB이동 As ToolStripMenuItem
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdRestore As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdLog As DevComponents.DotNetBar.ButtonX
    Friend WithEvents 백업폴더찾기2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdLogExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents OptDataPath3 As RadioButton
    Friend WithEvents OptDataPath4 As RadioButton
    Friend WithEvents OptDataPath5 As RadioButton
    Friend WithEvents OptDataPath6 As RadioButton
    Friend WithEvents OptDataPath7 As RadioButton
    Friend WithEvents OptDataPath8 As RadioButton
    Friend WithEvents OptDataPath9 As RadioButton
    Friend WithEvents OptDataPath10 As RadioButton
    Friend WithEvents ChkLogException As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chknotName As DevComponents.DotNetBar.Controls.CheckBoxX

    Private _fileChecker As New FileChecker
    Private FormLoadChk As Boolean
    ''' <summary>
    ''' WithEvents lets this form handle events raised by the thread list.
    ''' </summary>
    Private WithEvents threadCtr As New ThreadsList

    ''' <summary>
    ''' BackupSet stays Nothing until an array is assigned.
    ''' </summary>
    Dim BackupSet() As BackupSetting
    Dim Myset As New My.MySettings
    ''' <summary>
    ''' These three counters start at zero.
    ''' </summary>
    Dim ThreadCnt As Integer
    Dim ThreadCompleteCheck As Integer
    Dim ThreadTotalCnt As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
