' Stand-in for TextLogger, the maker's logging library, which can't be had here.
' Written from its callers in FenmeRel: one shared logger that appends time-stamped
' lines to a text file, starts the file afresh past its size cap and writes to the event log.
Imports System.IO

Public Class clsLog
    Public Const LOG_ERROR As Integer = 1
    Public Const LOG_DETAIL As Integer = 2

    Public Shared _logData As New clsLog

    Private ReadOnly m_oLock As New Object
    Private m_sModule As String
    Private m_sFilePath As String
    Private m_nMaxFileSize As Long

    Public Sub Init(ByVal sModule As String, ByVal sFilePath As String, ByVal nMaxFileSize As Long)
        m_sModule = sModule
        m_sFilePath = sFilePath
        m_nMaxFileSize = nMaxFileSize
    End Sub

    Public Sub Log(ByVal sMessage As String, ByVal sModule As String, ByVal nLevel As Integer)
        Dim sLine As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " [" & sModule & "] " & _
            If(nLevel = LOG_ERROR, "ERROR ", "") & sMessage & Environment.NewLine
        SyncLock m_oLock
            If m_nMaxFileSize > 0 AndAlso File.Exists(m_sFilePath) AndAlso New FileInfo(m_sFilePath).Length > m_nMaxFileSize Then
                File.Delete(m_sFilePath)
            End If
            File.AppendAllText(m_sFilePath, sLine)
        End SyncLock
    End Sub

    Public Sub WriteToEventLog(ByVal sMessage As String, ByVal eType As EventLogEntryType)
        Try
            EventLog.WriteEntry(m_sModule, sMessage, eType)
        Catch ex As Exception
            Log("WriteToEventLog failed - " & ex.Message & "; " & sMessage, m_sModule, LOG_ERROR)
        End Try
    End Sub

    Public Sub LogException(ByVal ex As Exception)
        Log(ex.ToString(), m_sModule, LOG_ERROR)
    End Sub
End Class
