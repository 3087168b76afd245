Imports System.Configuration

Public Class CsException

    ''' <summary>
    ''' Phương thức kiểm tra lỗi thiết lập my setting
    ''' </summary>
    ''' <param name="ex">Ngoại lệ</param>
    ''' <returns>boolean</returns>
    Public Shared Function ErrorOfMySetting(ex As Exception) As Boolean
        ' .NET Framework gives HResult -2146232062 and names the damaged file in an inner
        ' ConfigurationErrorsException; Mono names it on the exception itself, around an XmlException.
        If ((ex.HResult = -2146232062 OrElse TypeOf ex.InnerException Is Xml.XmlException) AndAlso ex.[GetType]() = GetType(ConfigurationErrorsException)) Then
            Dim configEx As ConfigurationErrorsException = If(TryCast(ex.InnerException, ConfigurationErrorsException), ex)
            If (Not String.IsNullOrWhiteSpace(configEx.Filename)) Then
                System.IO.File.Delete(configEx.Filename)
                Try
                    Dim tmp() As String = Environment.GetCommandLineArgs()
                    ' Drop element 0, the executable path, so the new instance receives only the
                    ' user's arguments, each quoted so one holding a space stays one.
                    tmp = tmp.ToList.GetRange(1, tmp.Count - 1).ToArray
                    Process.Start($"{Application.StartupPath}/{AppDomain.CurrentDomain.FriendlyName}", String.Join(" ", tmp.Select(Function(a) """" & a & """")))
                Catch
                End Try
                ' True once the file is deleted, even if the restart failed.
                Return True
            End If
        End If
        Return False
    End Function

End Class
