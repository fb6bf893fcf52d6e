Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        Public Function GetDateString(Value As DateTime, Format As String) As String
            Return Value.ToString(Format, CultureInfo.InvariantCulture)
        End Function

        ' False when Text is not a date of exactly that Format.
        Public Function ConvertToDate(Text As String, ByRef Value As DateTime, Format As String) As Boolean
            Return DateTime.TryParseExact(Text, Format, CultureInfo.InvariantCulture, DateTimeStyles.None, Value)
        End Function

        ' Appends the time, the message and the exception to Error.log in the folder that appSetting LogPath names.
        Public Sub AddToLogFile(Message As String, ex As Exception, x As String, y As String)
            Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("LogPath"))
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "Error.log"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & Message & vbLf & ex.ToString() & vbLf)
        End Sub
    End Class
End Namespace
