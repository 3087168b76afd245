''' <summary>
''' Plain value structures holding settings for one backup thread, plus database and table name
''' pairs.
''' </summary>
Public Structure BackupThreadSetting
    Public index As Integer : Public BackupFile As String
    Public DBName As String : Public TblName As String
    Public CompressGubun As String
End Structure
''' <summary>
''' Holds only a database and table name pair, with no backup file, index or CompressGubun.
''' </summary>
Public Structure BokwonDBTblList : Public DBName As String : Public TblName As String : End Structure
