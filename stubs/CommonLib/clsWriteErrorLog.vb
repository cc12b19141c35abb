' Stand-in for the outside CommonLib library, which no registry serves: only the member that
' BririTec calls. Each call appends one line, a timestamp and its non-empty arguments, to
' ErrorLog.txt beside the running program; a lock keeps lines from several threads whole.
Public Class clsWriteErrorLog

    Private Shared ReadOnly objLogLock As New Object

    Public Shared Sub WriteLogFilethrd(ByVal strMessage As String, ByVal strDetail1 As String, ByVal strDetail2 As String, ByVal strDetail3 As String, ByVal strDetail4 As String, ByVal strDetail5 As String, ByVal strDetail6 As String)
        Dim lstParts As New List(Of String)
        For Each strPart As String In New String() {strMessage, strDetail1, strDetail2, strDetail3, strDetail4, strDetail5, strDetail6}
            ' An exception's text spans several lines; it is folded so that one call stays one line.
            If Not String.IsNullOrEmpty(strPart) Then lstParts.Add(strPart.Replace(vbCr, "").Replace(vbLf, " "))
        Next
        Dim strLine As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & String.Join(" | ", lstParts)
        SyncLock objLogLock
            System.IO.File.AppendAllText(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ErrorLog.txt"), strLine & Environment.NewLine)
        End SyncLock
    End Sub

End Class
