Imports System.Globalization
Imports System.IO
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' General functions shared by the pages: dates, client scripts and the error log.
    ''' </summary>
    Public Class GenFunction
        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Parses the text exactly in the format; False for text that does not fit or a date that
        ''' does not exist.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        ''' <summary>
        ''' Registers the script on the page under a key of its own, so it runs after full and
        ''' partial postbacks alike. addScriptTag defers it until document ready.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then
                script = "$(document).ready(function() {   " & script & "});"
            End If
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
        End Sub

        ''' <summary>
        ''' Appends one dated entry to ErrorLog.txt in the site's folder.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal source As String)
            Dim entry As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & Environment.NewLine &
                If(ex Is Nothing, "", ex.ToString() & Environment.NewLine) &
                If(String.IsNullOrEmpty(userName & source), "", userName & " " & source & Environment.NewLine)
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ErrorLog.txt"), entry)
        End Sub
    End Class
End Namespace
