' Nested types for the dump/restore form: a backup path and term setting, a helper that fills a
' spreadsheet sheet with one row per dump file found under a folder, and delegate signatures for
' callbacks. The helper's constructor must run before Display, because it looks up the column
' indices and the file list that Display uses.
Imports System.IO
Imports evleDor.Util
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.ComponentModel
Imports FarPoint.Win.Spread.Model
Imports MySql.Web
Imports System.IO.Compression
Imports System.IO.IsolatedStorage

Partial Public Class frmDumpRestore
    Inherits DevComponents.DotNetBar.OfficeForm

    Structure BackupSetting
        Public BackupPath As String
        Public BackupTerm As String
    End Structure

    Partial Public Class TableListDisplay
        ''' <summary>
        ''' Maps each column header label to that column's index, so cells can be addressed by
        ''' label.
        ''' </summary>
        Private ReadOnly colDict As New Dictionary(Of String, Object)
        ''' <summary>
        ''' Next sheet row to fill; it advances only when a file is accepted.
        ''' </summary>
        Private row As Integer = 0
        Public Sub New(ByVal sv As SheetView, ByVal dBName As String, ByVal dBPath As String)
            Me.sv = sv
            Me.dBName = dBName
            Dim setColumns = Sub(x As String)
                                 colDict.Add(x, sv.Columns(x).Index)
                             End Sub
            ' With an empty path the file list is not searched, and Display then returns False if
            ' the list is empty.
            If dBPath <> "" Then
                dirs = GetSearchFile(dBPath)
            End If
            setColumns("DB명칭")
            setColumns("테이블명칭")
            setColumns("경로")
            setColumns("파일크기")
            setColumns("수정한날짜")
            setColumns("확장자")
        End Sub
        Friend Function Display() As Boolean
            If dirs IsNot Nothing AndAlso dirs.Length > 0 Then
                With sv.FpSpread
                    .SuspendLayout()
                    sv.RowCount = dirs.Count
                    For Each s In dirs
                        Display(s)
                    Next
                    sv.RowCount = sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                    .ResumeLayout()
                End With
                Return True
            Else
                Return False
            End If
        End Function
        Private Sub Display(ByVal DirectoryFile As String)
            Dim TableName As String
            Dim FileSize As String
            Dim DBPath As String
            Dim ModifyDate As Date
            Dim ext As String
            ' Accepts a file only when its last three characters are exactly dtz, ddz or dbz; the
            ' comparison is case-sensitive, so "DTZ" is skipped.
            If Not (Strings.Right(DirectoryFile, 3) <> "dtz" And Strings.Right(DirectoryFile, 3) <> "ddz" And Strings.Right(DirectoryFile, 3) <> "dbz") Then
                TableName = Path.GetFileNameWithoutExtension(DirectoryFile)
                FileSize = GetFileSize(New FileInfo(DirectoryFile).Length)
                DBPath = Path.GetDirectoryName(DirectoryFile)
                ModifyDate = File.GetLastWriteTime(DirectoryFile)
                ext = Path.GetExtension(DirectoryFile)
                sv.Cells(row, colDict("DB명칭")).Value = dBName
                sv.Cells(row, colDict("테이블명칭")).Value = TableName
                sv.Cells(row, colDict("경로")).Value = DBPath
                sv.Cells(row, colDict("파일크기")).Value = FileSize
                sv.Cells(row, colDict("수정한날짜")).Value = ModifyDate
                sv.Cells(row, colDict("확장자")).Value = ext
                row += 1
            End If
        End Sub
    End Class
    ''' <summary>
    ''' Delegate signatures for callbacks that enable controls, report a percentage for an index,
    ''' and pass one log entry.
    ''' </summary>
    Public Delegate Sub ThreadControlEnabled(ByVal EnableBool As Boolean)
    Public Delegate Sub ThreadProgress2(ByVal Index As Integer, ByVal Per As Integer)
    Public Delegate Sub ThreadProgressLog(ByVal DBName As String, ByVal TblName As String, ByVal State As String, ByVal Cheori As String, ByVal FileSize As String, ByVal ModifyDate As String, ByVal FilePath As String)

End Class
