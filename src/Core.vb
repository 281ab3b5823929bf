Imports Cylaza.Mediware.CAS.SqlDataLayer

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' The opening cash rules; the SQL is in SqlDataLayer.OpeningCashDAL. Each change returns
    ''' whether it changed an entry.
    ''' </summary>
    Public Class OpeningCashBLL
        Private ReadOnly _dal As New OpeningCashDAL

        Public Function FetchFullIPCash() As DataTable
            Return _dal.FetchFullIPCash()
        End Function

        ''' <summary>The user's entries on that date that are not cancelled.</summary>
        Public Function validateFullIPCash(ByVal opDate As Date, ByVal userCode As String) As DataTable
            Return _dal.ValidateFullIPCash(opDate, userCode)
        End Function

        ''' <summary>The database numbers the new entry, so slno is not used.</summary>
        Public Function SaveOpeningCash(ByVal amount As Double, ByVal userCode As String, ByVal slno As String, ByVal opDate As Date, ByVal ipCounter As String, ByVal hoCode As String) As Boolean
            Return _dal.SaveOpeningCash(amount, userCode, opDate, ipCounter, hoCode)
        End Function

        Public Function UpdateOpeningCash(ByVal amount As Double, ByVal slno As String, ByVal opDate As Date) As Boolean
            Return _dal.UpdateOpeningCash(amount, slno, opDate)
        End Function

        ''' <summary>Marks the entry cancelled ("C").</summary>
        Public Function CancelOpeningCash(ByVal slno As String) As Boolean
            Return _dal.CancelOpeningCash(slno)
        End Function
    End Class

    ''' <summary>
    ''' The menu's business class. The Opening Cash screen only creates it.
    ''' </summary>
    Public Class MenuBLL
    End Class

    Public Class GenFunction
        ''' <summary>
        ''' Runs the script in the browser once the response, full or async (UpdatePanel), is in.
        ''' Each call has its own key, so every call in a request runs. beforeControls registers it
        ''' ahead of the form's controls (a client script block) instead of after them (a startup script).
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal beforeControls As Boolean)
            Dim key As String = Guid.NewGuid().ToString()
            If beforeControls Then
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), key, script, True)
            Else
                ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
            End If
        End Sub

        ''' <summary>Parses the text exactly in the format into value; returns whether it could.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function
    End Class

    Public Class AppSettings
        ''' <summary>
        ''' Appends the text, with the time and the exception when one is given, to fileName in folder,
        ''' by default App_Data/ErrorLog.txt under the site's root. It never throws: Catch blocks call it.
        ''' </summary>
        Public Sub SaveTextToFile(ByVal text As String, ByVal ex As Exception, ByVal folder As String, ByVal fileName As String)
            Try
                If folder = "" Then folder = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
                If fileName = "" Then fileName = "ErrorLog.txt"
                File.AppendAllText(Path.Combine(folder, fileName),
                    DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & text & If(ex Is Nothing, "", " " & ex.ToString()) & Environment.NewLine)
            Catch
            End Try
        End Sub
    End Class

End Namespace
