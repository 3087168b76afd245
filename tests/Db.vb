''' <summary>Test data: the local MariaDB of scripts/db.sh, the program's settings and its folders.</summary>
Public Module Db
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "evledor-tests")

    Public Function Query(sql As String, ParamArray args As Object()) As DataTable
        Using con As New MySqlConnection("SERVER=127.0.0.1;PORT=3106;UID=root;ALLOW USER VARIABLES=TRUE"),
              cmd As New MySqlCommand(sql, con)
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, args(i))
            Next
            con.Open()
            Dim dt As New DataTable
            dt.Load(cmd.ExecuteReader())
            Return dt
        End Using
    End Function

    ''' <summary>A clinic database "evtest" with an InnoDB and a MyISAM table holding a few rows.</summary>
    Public Sub MakeSampleDatabase()
        Query("DROP DATABASE IF EXISTS evtest; DROP DATABASE IF EXISTS evtest_backup; CREATE DATABASE evtest;
               CREATE TABLE evtest.patient (id INT PRIMARY KEY, name VARCHAR(20)) ENGINE=InnoDB;
               CREATE TABLE evtest.visitlog (id INT PRIMARY KEY, memo VARCHAR(20)) ENGINE=MyISAM;
               INSERT INTO evtest.patient VALUES (1, '홍길동'), (2, 'O''Neil');
               INSERT INTO evtest.visitlog VALUES (1, 'first')")
    End Sub

    ''' <summary>An empty folder under the tests' temp folder.</summary>
    Public Function Folder(name As String) As String
        Dim p = Path.Combine(Root, name)
        If Directory.Exists(p) Then Directory.Delete(p, True)
        Directory.CreateDirectory(p)
        Return p
    End Function

    ''' <summary>Saves the backup settings as the settings dialog leaves them.</summary>
    Public Sub SaveSettings(ParamArray settingList As String())
        With New Global.evleDor.My.MySettings
            .SettingList = New Specialized.StringCollection
            .SettingList.AddRange(settingList)
            .FirstBackupDate = Date.MinValue
            .MaxAllowedPacket = ""
            .Save()
        End With
    End Sub
End Module
