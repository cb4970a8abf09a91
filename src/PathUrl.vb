Public Class PathUrl

    ''' <summary>
    ''' Never throws to the caller: a missing key, a missing value or any exception all yield the
    ''' same fixed default path.
    ''' </summary>
    Public Shared Function GetIEPath() As String
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing

        Try
            regKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Applications\iexplore.exe\shell\open\command", False)
            If regKey Is Nothing Then
                Return "C:\Program Files\Internet Explorer\iexplore.exe"
            End If
            ' The key's default value is returned as stored.
            Return CStr(regKey.GetValue("", "C:\Program Files\Internet Explorer\iexplore.exe"))
        Catch ex As Exception
            Return "C:\Program Files\Internet Explorer\iexplore.exe"
        Finally
            'キーを閉じる
            If Not regKey Is Nothing Then
                ' Finally runs after every Return above, so an opened key is always closed.
                regKey.Close()
            End If
        End Try
    End Function

End Class
