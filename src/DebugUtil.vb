Imports System.IO

''' <summary>
''' Records errors: FileWriter appends a text to a file in the working directory, and
''' CatchException writes an exception to debugdata.txt and, in DebugMode, to the console.
''' </summary>
Friend Class DebugUtil

    Friend Shared Sub FileWriter(ByVal fileName As String, ByVal text As String)
        File.AppendAllText(fileName, DateTime.Now.ToString() & " " & text & vbCrLf)
    End Sub

    Friend Shared Sub CatchException(ByVal ex As Exception)
        FileWriter("debugdata.txt", ex.ToString())
        If My.Settings.DebugMode Then
            Console.WriteLine(ex.ToString())
        End If
    End Sub

End Class
