' Code-behind for a page that adds, edits and cancels opening cash entries and lists them in a
' repeater. Page_Load fills in the form defaults and binds the list only on the first request, and
' on every request calls EditDelRights to load the user's rights into _rights. Each button handler
' checks _rights first, then reads the form, calls OpeningCashBLL, rebinds the list, resets the
' form and sends a client-side message. The hidden field chidden marks a cancelled entry, which
' blocks update and delete.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.SqlDataLayer
Imports System.Text

Partial Public Class IP_OpeningCash
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Filled again on every request by EditDelRights, called from Page_Load. Load runs before
    ''' postback click events, so the handlers see the current rights; Nothing is treated as no
    ''' permission.
    ''' </summary>
    Private _rights As UserRightsDto
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not IsPostBack Then
                Dim obj As New OpeningCashBLL
                dateTxt.Value = DateTime.Now.Date.ToString("dd/MM/yyyy")
                AmountTxt.Value = "0"

                ' Bound only on first load; after that, each handler rebinds the list once its
                ' change is done.
                Dim Dt As DataTable = obj.FetchFullIPCash()
                rptIPCashSearch.DataSource = Dt
                rptIPCashSearch.DataBind()
                ' The delete button starts hidden in the browser.
                _genFun.RunScript(Me, " window.$('#DeleteBtn').hide();", False)
            End If
            ' Sits outside the IsPostBack test so that rights are set before any click handler
            ' reads _rights.
            EditDelRights()
        Catch ex As Exception
            ' Any exception here is logged to a text file and swallowed, so the page still
            ' renders. If the rights lookup failed, _rights stays Nothing and every action is
            ' refused.
            Dim ct As AppSettings
            ct = New AppSettings
            ct.SaveTextToFile("OpeningCash.aspx.vb; Method Name : " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception Name: " & ex.Message & " Exception Source : " & ex.Source, Nothing, "", "")
        End Try
    End Sub
    Protected Sub UpdateBtn_Click(sender As Object, e As EventArgs) Handles UpdateBtn.Click
        ' This repeats on the server the edit right that the client only sees as a hidden field,
        ' because UpdateBtn is never hidden.
        If _rights Is Nothing OrElse Not _rights.Edit = True Then
            ' setPageNation is registered again after each postback. All handlers use the same
            ' key, so it is added once per response.
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            _genFun.RunScript(Me, "ShowError('Warning','Not permitted');", False)
            Exit Sub
        End If
        ' An empty chidden means the selected entry is not cancelled.
        If chidden.Value = "" Then
            Dim obj As New OpeningCashBLL
            Dim t As Boolean
            Dim Dt As DataTable
            Dim Date1 As New Date
            Dim amount As Double
            ' The date must match dd/MM/yyyy, day first. The amount must parse as a Double, so an
            ' empty or non-numeric amount stops the action with a warning.
            If Not _genFun.ConvertToDate(dateTxt.Value, Date1, "dd/MM/yyyy") OrElse Not Double.TryParse(AmountTxt.Value, amount) Then
                ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                _genFun.RunScript(Me, "ShowError('Warning','Invalid Date or Amount');", False)
                Exit Sub
            End If
            t = obj.UpdateOpeningCash(amount, slnoTxt.Value, Date1)
            Dt = obj.FetchFullIPCash()
            rptIPCashSearch.DataSource = Dt
            rptIPCashSearch.DataBind()
            ' After the update the form is reset to today's date and a zero amount.
            dateTxt.Value = DateTime.Now.Date.ToString("dd/MM/yyyy")
            AmountTxt.Value = "0"
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            _genFun.RunScript(Me, If(t, "ShowError('Info','Updated Successfully');", "ShowError('Warning','Cannot be updated');"), False)
        Else
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            _genFun.RunScript(Me, "ShowError('Warning','Deleted entry cannot be updated');", False)
        End If

    End Sub
    Protected Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        If _rights Is Nothing OrElse Not _rights.Add = True Then
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            _genFun.RunScript(Me, "ShowError('Warning','Not permitted');", False)
            Exit Sub
        End If
        Dim obj As New OpeningCashBLL
        Dim dta As New DataTable
        Dim Date1 As New Date
        Dim amount As Double
        If Not _genFun.ConvertToDate(dateTxt.Value, Date1, "dd/MM/yyyy") OrElse Not Double.TryParse(AmountTxt.Value, amount) Then
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            _genFun.RunScript(Me, "ShowError('Warning','Invalid Date or Amount');", False)
            Exit Sub
        End If
        ' Any existing row for this date and user blocks the save, whatever the amount.
        dta = obj.validateFullIPCash(Date1, Session("UserCode").ToString())
        If dta.Rows.Count > 0 Then
            _genFun.RunScript(Me, "ShowError('Warning','Duplicate Entry');", False)
        Else
            ' The cancelled-entry check runs only after the duplicate check has passed.
            If chidden.Value = "" Then
                Dim t As Boolean
                Dim Dt As DataTable
                ' The user, counter and head-office codes come from session values set elsewhere;
                ' a missing one throws in ToString.
                t = obj.SaveOpeningCash(amount, Session("UserCode").ToString(), slnoTxt.Value, Date1, Session("IpCounter").ToString(), Session("HoCode").ToString())
                Dt = obj.FetchFullIPCash()
                rptIPCashSearch.DataSource = Dt
                rptIPCashSearch.DataBind()
                dateTxt.Value = DateTime.Now.Date.ToString("dd/MM/yyyy")
                AmountTxt.Value = "0"
                ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                _genFun.RunScript(Me, If(t, "ShowError('Info','Saved Successfully');", "ShowError('Warning','Cannot be saved');"), False)
            Else
                ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                _genFun.RunScript(Me, "ShowError('Warning','Deleted entry cant be updated');", False)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Used when the list is rendered. Returns an empty string for an empty flag; DBNull.ToString
    ''' also gives "", so a null column shows no box. Returns a checked, disabled checkbox for "C"
    ''' and an unchecked one for any other value.
    ''' </summary>
    Public Function chekcancel(ByVal OPC_CANCEL As Object) As String
        Dim myaction As String
        If OPC_CANCEL.ToString = "" Then
            myaction = ""
        Else

            ' Compares an Object with a String, which relies on late binding, so the value is
            ' converted before the comparison.
            If OPC_CANCEL = "C" Then
                myaction = "<input type='checkbox' runat='server' checked='checked' disabled='disabled'/>"
            Else
                myaction = "<input type='checkbox' runat='server' disabled='disabled'/>"
            End If
        End If
        Return myaction
    End Function
    Protected Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        If _rights Is Nothing OrElse Not _rights.Delete = True Then
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            _genFun.RunScript(Me, "ShowError('Warning','Not permitted');", False)
            Exit Sub
        End If
        ' A non-empty chidden (a cancelled entry is selected) is treated as already deleted. An empty
        ' slnoTxt means no entry is selected, so nothing is cancelled.
        If chidden.Value = "" Then
            ' An empty slnoTxt means no entry is selected, so only a warning is shown.
            If slnoTxt.Value <> "" Then
                Dim obj As New OpeningCashBLL
                Dim t As Boolean
                Dim Dt As DataTable
                ' Delete goes through the cancel operation, keyed by the serial number in slnoTxt.
                t = obj.CancelOpeningCash(slnoTxt.Value)
                Dt = obj.FetchFullIPCash()
                rptIPCashSearch.DataSource = Dt
                rptIPCashSearch.DataBind()
                dateTxt.Value = DateTime.Now.Date.ToString("dd/MM/yyyy")
                AmountTxt.Value = "0"
                _genFun.RunScript(Me, If(t, "ShowError('Info','Deleted Successfully');", "ShowError('Warning','Cannot be deleted');"), False)
                ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            Else
                ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
                _genFun.RunScript(Me, "ShowError('Warning','Cannot be deleted');", False)
            End If
        Else
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), "getscript", "setPageNation()", True)
            _genFun.RunScript(Me, "ShowError('Warning','Already Deleted');", False)
        End If
    End Sub
    ''' <summary>
    ''' Looks up rights for this user, module "IP" and screen "OPENCASH". Only the add right changes
    ''' server-side visibility. Add, edit and delete rights are all copied to hidden fields as Y or
    ''' N for client scripts.
    ''' </summary>
    Private Sub EditDelRights()
        Dim obj As New MenuBLL()
        Dim Dt As New DataTable()
        Dim StringBuilder As New StringBuilder()
        Dim _urd As New UserRightsDto
        Dim obj1 As New UserProfileDAL


        ' If this returns Nothing, _rights is set to Nothing and the Add test throws. Page_Load
        ' catches the exception, and all actions are then denied.
        _urd = obj1.GetUserRightsByUniqueid(Session.Item("UserCode"), "IP", "OPENCASH", Session.Item("HoCode"))
        _rights = _urd
        If _urd.Add = True Then
            Me.SaveBtn.Visible = True
            Me.hidSaveRight.Value = "Y"
        Else
            Me.SaveBtn.Visible = False
            Me.hidSaveRight.Value = "N"
        End If
        If _urd.Edit = True Then
            Me.hidUpdateRight.Value = "Y"
        Else
            Me.hidUpdateRight.Value = "N"
        End If
        If _urd.Delete = True Then
            Me.hidDeleteRight.Value = "Y"
        Else
            Me.hidDeleteRight.Value = "N"
        End If

    End Sub

End Class
