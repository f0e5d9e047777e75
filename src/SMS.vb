Option Explicit On
Option Strict On
Imports Microsoft.WindowsMobile.PocketOutlook
Imports System.IO
Imports System.Threading

Public Class SMS
    Public Msg As String
    Public PhoneNumber As String
    Public SentToNameAndNumber As String
    Public SentNamLog As String
    Public SentDateTime As String
    Public KeyLen As String
    Public MyMessage As Microsoft.WindowsMobile.PocketOutlook.SmsMessage
    Public Event ThreadComplete(ByVal SentToNameAndNumber As String, ByVal errFlag As Boolean)


    Public Sub SendMsgThread()
        Dim errFlag As Boolean = False
        Dim i As Integer
        Dim MySMS As SmsMessage
        Dim SMSLogWriter As StreamWriter = Nothing

        MySMS = New SmsMessage(PhoneNumber, Msg)
        Try
            MySMS.Send()
        Catch
            errFlag = True
        End Try
        'Allowing message to begin sending over air
        Thread.Sleep(500)

        ' A text that was not sent is not logged; errFlag tells the caller.
        Dim CreatedLog As Boolean = errFlag
        While CreatedLog = False
            Try
                ' AppendText creates a missing log; creating it apart let a second thread empty it.
                SMSLogWriter = File.AppendText(SentNamLog)
                ' KeyLen sets the date column width, so it must be integer text; "20" gives
                ' "{0,20:s}{1,50:S}", right-aligning the date in 20 characters and the name in 50.
                SMSLogWriter.WriteLine("{0," & KeyLen & ":s}{1,50:S}", SentDateTime, SentToNameAndNumber)
                CreatedLog = True
            Catch
                i = i + 1
                ' Another text's thread may hold the log, so each retry waits a moment; after 501
                ' failed attempts the log line is dropped.
                Thread.Sleep(10)
                If i > 500 Then
                    CreatedLog = True
                Else
                    CreatedLog = False
                End If
            End Try
        End While
        Try
            ' This is inside a Try because the writer is still Nothing when every attempt failed.
            SMSLogWriter.Close()
        Catch
        End Try

        RaiseEvent ThreadComplete(SentToNameAndNumber, errFlag)
    End Sub

End Class
