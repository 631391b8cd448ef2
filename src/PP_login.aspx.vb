Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.IO.Path
Imports System.IO
Imports System.Transactions
Imports System.Net.Mail
Imports System.Web.Mail
Imports System.Data
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.Security
Imports System.Resources
Imports System.Configuration

Partial Class PP_Login
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    Private _genFun As New GenFunction
    Dim _portalUsrBll As New PortalUserBLL
    Dim _portalUsrDto As New PortalUserDto
    ''' <summary>
    ''' Runs on every request, postbacks included; only the logout check and the insurance list are
    ''' limited to the first load, since view state keeps the dropdown's items and selection across
    ''' postbacks.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            'added when directly access to this page.
            If Request("Logout") = 1 Then
                Session.Abandon()
                _genFun.RunScript(Me, "window.top.location.href='login.aspx'", False)
            End If
            FillInsurance()
        End If
        Dim dtHoName As DataTable
        Dim hospitalbll As New HospitalBLL
        ' The first hospital row supplies the page title; any other rows are ignored.
        dtHoName = hospitalbll.RetrieveAsDt()
        Dim fade As Integer = 1
        ' The app setting is read as a string and converted to Integer, then stored in a hidden
        ' field for the page's client-side slide animation.
        fade = ConfigurationManager.AppSettings("PortalSlideAnimation")
        hdSlideAnimation.Value = fade
        If dtHoName.Rows.Count > 0 Then
            ' ProperCase capitalises each word, for example "CITY GENERAL" becomes "City General",
            ' before the portal suffix is appended.
            titName.Text = StrConv(dtHoName.Rows(0)("HospitalName").ToString(), VbStrConv.ProperCase) & " - Online Portal "
        Else
            titName.Text = StrConv("Ellíder", VbStrConv.ProperCase) & " - Online Portal "
        End If
        LoadFeatures()
    End Sub
    ''' <summary>
    ''' Checks the inputs, validates the user, fills the session, then either redirects to
    ''' PatientHome.aspx or, for a patient who has insurance rows, swaps the login form for the
    ''' insurance panel.
    ''' </summary>
    Protected Sub btnLogin_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.ServerClick
        Try
            ' Both blank checks trim first, so input made only of spaces counts as empty; each
            ' check shows its message in divMessage and stops before any lookup.
            If txtUserName.Value.Trim().Length = 0 Then
                divMessage.InnerText = "Enter User Name / Mobile Number"
                divMessage.Style.Item("display") = "block"
                txtUserName.Focus()
                Exit Sub
            End If
            If txtPassword.Value.Trim().Length = 0 Then
                divMessage.InnerText = "Enter Password"
                divMessage.Style.Item("display") = "block"
                txtPassword.Focus()
                Exit Sub
            End If
            ' Uname is stored before ValidateUser runs, so it stays in the session even when
            ' validation throws and the catch block shows the error.
            Session.Add("Uname", txtUserName.Value.Trim)
            ' The returned DTO feeds the session keys; PortalUserCode and PortalUser are read back
            ' later by the insurance handlers on this page.
            _portalUsrDto = _portalUsrBll.ValidateUser(txtUserName.Value.Trim(), txtPassword.Value.Trim())
            Session.Add("PortalUserCode", _portalUsrDto.PunCode)
            Session.Add("PortalUserName", _portalUsrDto.UserName)
            Session.Add("PortalPatient", _portalUsrDto.PatientNo)
            Session.Add("PortalDispName", _portalUsrDto.DisplayName)
            Session("Balance") = _portalUsrDto.Balance
            Dim _crt As New Criteria
            Dim _hospitalDto As HospitalDto
            Dim hospitalBll As New HospitalBLL
            ' ElementAtOrDefault(0) returns Nothing for an empty list, which is why HoCode is set
            ' only when a hospital came back.
            _hospitalDto = hospitalBll.Retrieve(_crt).ElementAtOrDefault(0)
            If Not IsNothing(_hospitalDto) Then Session("HoCode") = _hospitalDto.HospitalCode
            Dim InsCnt As String = "N"
            ' The flag becomes "Y" when the user has at least one insurance row; it decides below
            ' whether the insurance panel is shown.
            If _portalUsrBll.GetInsuranceDetails(_portalUsrDto.PunCode).Rows.Count > 0 Then InsCnt = "Y"
            Dim dt As DataTable
            dt = New PortalUserBLL().GetPortalSettings("")
            If IsNothing(dt) = False Then
                If dt.Rows.Count > 0 Then
                    ' With several settings rows, the row flagged PSC_DEFAULTHOSPITAL='Y' supplies
                    ' the default portal user and overrides the HoCode set above; with one row,
                    ' that row is used directly. If no row is flagged, both keys keep their
                    ' earlier values.
                    If dt.Rows.Count > 1 Then
                        Dim row() = dt.Select("[PSC_DEFAULTHOSPITAL]='Y'")
                        If Not IsNothing(row) Then
                            If row.Count > 0 Then
                                Session.Add("PortalUser", row(0)("PSC_DEFPORTALUSCODE"))
                                Session("HoCode") = row(0)("MH_CODE")
                            End If
                        End If
                    ElseIf dt.Rows.Count = 1 Then
                        Dim row() = dt.Select()
                        If Not IsNothing(row) Then
                            If row.Count > 0 Then
                                Session.Add("PortalUser", row(0)("PSC_DEFPORTALUSCODE"))
                                Session("HoCode") = row(0)("MH_CODE")
                            End If
                        End If
                    End If

                End If
            End If
            ' The name comparison trims and upper-cases first, so any casing of the two listed
            ' names goes straight to PatientHome.aspx whatever the insurance flag says.
            If Not (Session("PortalUserName").ToString().Trim().ToUpper() = "NORTENIX" Or Session("PortalUserName").ToString().Trim().ToUpper() = "SUPERVISOR") Then
                If InsCnt = "N" Then
                    Response.Redirect("PatientHome.aspx")
                Else
                    ' The page stays on the login URL and hides the login form, so the user can
                    ' pick one of their insurance rows.
                    fillInsuranceRepeater()
                    divinsPatient.Visible = True
                    LoginDiv.Visible = False
                End If
            Else
                Response.Redirect("PatientHome.aspx")
            End If
        Catch ex As System.Threading.ThreadAbortException
            ' Response.Redirect ends the request this way; the redirect is no error.
        Catch ex As Exception
            ' The exception text appears in the same message box that the blank-input checks use,
            ' and is also logged with the method name and the raw URL.
            divMessage.InnerText = ex.Message
            divMessage.Style.Item("display") = "block"
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the intro HTML file, resolved against the app through Server.MapPath, into InfoDiv on
    ''' every request; when the file does not exist, InfoDiv keeps its markup.
    ''' </summary>
    Private Sub LoadFeatures()

        Dim filepath, datencode As String
        Dim fi As FileInfo
        Dim sr As StreamReader
        filepath = "../PP/html/LoginIntroduction.htm"
        filepath = Server.MapPath(filepath)
        datencode = ""
        If File.Exists(filepath) Then
            fi = New FileInfo(filepath)
            sr = fi.OpenText
            ' HtmlDecode turns entity-encoded text such as "&lt;b&gt;" back into markup before it
            ' is placed in InfoDiv.InnerHtml.
            datencode = Server.HtmlDecode(sr.ReadToEnd())
            sr.Close()
            InfoDiv.InnerHtml = datencode
        End If
    End Sub
    ''' <summary>
    ''' Binds the insurance dropdown with PIC_DESC as the text and PIC_CODE as the value. When there
    ''' are no rows, nothing is bound and no placeholder is added.
    ''' </summary>
    Private Sub FillInsurance()
        Dim dtInsurance As DataTable
        Dim portalBLL As New PortalUserBLL
        dtInsurance = portalBLL.GetInsurance() 'TO fetch the hmo details
        'PIC_CODE PIC_DESC
        If dtInsurance.Rows.Count > 0 Then
            ddlinsurance.DataSource = dtInsurance
            ddlinsurance.DataTextField = "PIC_DESC"
            ddlinsurance.DataValueField = "PIC_CODE"
            ddlinsurance.DataBind()
            ' The placeholder at index 0 (value "0") is what the handlers below test against;
            ' SelectedIndex 0 means no insurance was chosen.
            ddlinsurance.Items.Insert(0, New ListItem("--Select Insurance--", 0))
            ddlinsurance.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Leaves the login page for PatientHome.aspx without saving anything; the session filled at
    ''' login stays as it is.
    ''' </summary>
    Protected Sub btnClose_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.ServerClick
        Try
            Response.Redirect("PatientHome.aspx")
        Catch ex As System.Threading.ThreadAbortException
            ' Response.Redirect ends the request this way; the redirect is no error.
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    Protected Sub btnInsClose_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsClose.ServerClick
        Try
            Response.Redirect("PatientHome.aspx")
        Catch ex As System.Threading.ThreadAbortException
            ' Response.Redirect ends the request this way; the redirect is no error.
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
    ''' <summary>
    ''' Saves a new insurance choice for the logged-in user. Both dropdowns must be past their
    ''' placeholders, and the DTO is built from the session keys set in btnLogin_ServerClick.
    ''' </summary>
    Protected Sub btnsaveins_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsaveins.ServerClick
        Try
            Dim _PortaluserBll As New PortalUserBLL
            If ddlinsurance.SelectedIndex > 0 Then
                If ddlnetwork.SelectedIndex > 0 Then
                    Dim iSave As Boolean
                    Dim _portalIns As New PortalInsuranceDto
                    ' PortalUserCode and PortalUser come from the login step; if that step never
                    ' ran, these are taken from whatever the session holds.
                    _portalIns.punslno = Session("PortalUserCode")
                    _portalIns.US_CODE = Session("PortalUser")
                    _portalIns.PIC_CODE = ddlinsurance.SelectedValue.Trim
                    _portalIns.PPC_CODE = ddlnetwork.SelectedValue.Trim
                    _portalIns.Slno = ""
                    iSave = _PortaluserBll.UpdateInsurance(_portalIns)
                    ' Success and failure run the same two scripts and differ only in the message
                    ' text.
                    If iSave Then
                        divinsmsg.InnerText = "Insurance Updated Successfully"
                        _genFun.RunScript(Me, "ShowINSConfirmation();", False)
                        _genFun.RunScript(Me, "NonInsPatient();", False)
                    Else
                        divinsmsg.InnerText = "Insurance not Updated"
                        _genFun.RunScript(Me, "ShowINSConfirmation();", False)
                        _genFun.RunScript(Me, "NonInsPatient();", False)
                    End If
                Else
                    ' On a validation failure, addIns is run before the confirmation so the
                    ' add-insurance form is shown again with the message.
                    divinsmsg.InnerText = "Please select any network"
                    _genFun.RunScript(Me, "addIns(); ShowINSConfirmation();", False)
                    Exit Sub
                End If
            Else
                divinsmsg.InnerText = "Please select any insurance"
                _genFun.RunScript(Me, "addIns(); ShowINSConfirmation();", False)
                Exit Sub
            End If

        Catch ex As Exception
            divinsmsg.InnerText = "Insurance not Updated"
            _genFun.RunScript(Me, "ShowINSConfirmation();", False)
            _genFun.RunScript(Me, "NonInsPatient();", False)
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Binds the user's insurance rows and ticks the row whose hidden hidpicslno equals the slno
    ''' returned by Getpicslno.
    ''' </summary>
    Private Sub fillInsuranceRepeater()
        Dim dtIns As DataTable
        Dim Portalbll As New PortalUserBLL
        dtIns = Portalbll.GetInsuranceDetails(Session("PortalUserCode").ToString())
        If dtIns.Rows.Count > 0 Then
            rptinsurance.DataSource = dtIns
            rptinsurance.DataBind()
            'To fill checkboxes
            Dim selectedSluno As String
            ' Getpicslno returns the slno of the insurance the user chose earlier; the loop below
            ' compares it with each row after trimming both sides.
            selectedSluno = Portalbll.Getpicslno(Session("PortalUserCode").ToString()) 'To get selected sluno from portalusrinsurance table
            Dim n As Integer
            If IsNothing(selectedSluno) And IsDBNull(selectedSluno) Then
                n = 0
            Else
                n = 1
            End If
            If n = 1 And selectedSluno <> "" Then
                Dim s As Integer
                With rptinsurance
                    For s = 0 To .Items.Count - 1
                        If CType(.Items(s).FindControl("hidpicslno"), HtmlInputHidden).Value.Trim() = selectedSluno.Trim() Then
                            CType(.Items(s).FindControl("chkRoWSelect"), CheckBox).Checked = True
                        End If
                    Next
                End With
            End If
        Else
            ' Binding an empty table clears any rows left over from an earlier bind.
            rptinsurance.DataSource = New DataTable()
            rptinsurance.DataBind()
        End If
    End Sub
    Protected Sub btnfrominsured_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnfrominsured.ServerClick
        Try
            _genFun.RunScript(Me, "hideIns();", False)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Picking a real insurance reloads the network list, shows the configured selection message if
    ''' one exists, and clears the OP/IP boxes, because they describe a policy of the previous
    ''' insurance.
    ''' </summary>
    Protected Sub ddlinsurance_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlinsurance.SelectedIndexChanged
        _genFun.RunScript(Me, "addIns();", False)
        ' Going back to the placeholder leaves the network list and the checkboxes as they were.
        If ddlinsurance.SelectedIndex <> 0 Then
            FillPolicy(ddlinsurance.SelectedValue)
            Dim strMessage As String
            strMessage = New PortalUserBLL().GetInsurancemessage("PATIENT PORTAL INSURANCE SELECTON MESSAGE")
            If IsNothing(strMessage) = False And IsDBNull(strMessage) = False Then
                divinsmsg.InnerText = strMessage
                _genFun.RunScript(Me, "ShowINSConfirmation();", False)
            End If
            chkop.Checked = False
            chkip.Checked = False
        End If
        _genFun.RunScript(Me, "addIns();", False)
    End Sub
    Protected Sub ddlnetwork_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlnetwork.SelectedIndexChanged
        ' Each checkbox is ticked only when its PPC_OP or PPC_IP flag is exactly "Y". For example,
        ' PPC_OP="Y" and PPC_IP="N" tick OP only. DBNull, no row, or the placeholder untick both.
        If ddlnetwork.SelectedIndex <> 0 Then
            Dim dt As DataTable
            dt = New PortalUserBLL().GetPolicyType(ddlnetwork.SelectedValue)
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0)("PPC_OP")) Then
                    If dt.Rows(0)("PPC_OP") = "Y" Then
                        chkop.Checked = True
                    Else
                        chkop.Checked = False

                    End If
                Else
                    chkop.Checked = False
                End If

                If Not IsDBNull(dt.Rows(0)("PPC_IP")) Then
                    If dt.Rows(0)("PPC_IP") = "Y" Then
                        chkip.Checked = True
                    Else
                        chkip.Checked = False
                    End If
                Else
                    chkip.Checked = False
                End If
            Else
                chkop.Checked = False
                chkip.Checked = False
            End If
        Else
            chkop.Checked = False
            chkip.Checked = False
        End If
        _genFun.RunScript(Me, "addIns();", False)
    End Sub
    ''' <summary>
    ''' Binds the policies of the given insurance into ddlnetwork with a "--Select Policy--"
    ''' placeholder at index 0. When there are no policies, ddlnetwork keeps the items it already
    ''' had.
    ''' </summary>
    Private Sub FillPolicy(Optional ByVal inscode As String = "")
        Dim dtPolicy As DataTable
        Dim portalBLL As New PortalUserBLL

        dtPolicy = portalBLL.GetPolicy(inscode)
        If dtPolicy.Rows.Count > 0 Then
            ddlnetwork.DataSource = dtPolicy
            ddlnetwork.DataTextField = "PPC_DESC"
            ddlnetwork.DataValueField = "PPC_CODE"
            ddlnetwork.DataBind()
            ddlnetwork.Items.Insert(0, New ListItem("--Select Policy--", 0))
            ddlnetwork.SelectedIndex = 0
            _genFun.RunScript(Me, "addIns();", False)
        End If
    End Sub

    ''' <summary>
    ''' Saves which existing insurance row is active. The loop overwrites pusluno and sluno for each
    ''' ticked row, so when several rows are ticked, the last one in repeater order is saved.
    ''' </summary>
    Protected Sub btSave_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btSave.ServerClick
        Try
            Dim sluno As String = ""
            Dim iSave As Boolean
            Dim pusluno As String = ""
            Dim pnum As Integer
            With rptinsurance
                For pnum = 0 To .Items.Count - 1
                    If CType(.Items(pnum).FindControl("chkRoWSelect"), CheckBox).Checked = True Then
                        pusluno = CType(.Items(pnum).FindControl("hidpucslno"), HtmlInputHidden).Value
                        sluno = CType(.Items(pnum).FindControl("hidpicslno"), HtmlInputHidden).Value
                    End If
                Next
            End With
            ' An empty sluno means no row was ticked, so no update is made and only the prompt is
            ' shown.
            If sluno.Trim.Length = 0 Then
                divinsuredmsg.InnerText = "Select any insurance"
                _genFun.RunScript(Me, "$('#divinsuredmsg').show();", True)
                _genFun.RunScript(Me, "hideIns();", False)
                Exit Sub
            Else
                Dim _PortaluserBll As New PortalUserBLL
                iSave = _PortaluserBll.UpdatePortalInsurance(pusluno, sluno)
                If iSave = True Then
                    divinsuredmsg.InnerText = "Insurance Updated Successfully"
                    _genFun.RunScript(Me, "$('#divinsuredmsg').show();", True)
                    _genFun.RunScript(Me, "hideIns();", False)
                Else
                    divinsuredmsg.InnerText = "Insurance not Updated"
                    _genFun.RunScript(Me, "$('#divinsuredmsg').show();", True)
                    _genFun.RunScript(Me, "hideIns();", False)
                End If
            End If
        Catch ex As Exception
            divinsuredmsg.InnerText = "Insurance not Updated"
            _genFun.RunScript(Me, "$('#divinsuredmsg').show();", True)
            _genFun.RunScript(Me, "hideIns();", False)
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Works like a button: ticking it shows the configured insurance message, then unticks it so
    ''' the next tick raises CheckedChanged again.
    ''' </summary>
    Protected Sub chkmsg_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkmsg.CheckedChanged
        If chkmsg.Checked Then
            Dim strMessage As String
            strMessage = New PortalUserBLL().GetInsurancemessage("PATIENT PORTAL INSURANCE MESSAGE")
            divinsmsg.InnerText = strMessage
            _genFun.RunScript(Me, "ShowINSConfirmation();", False)
            _genFun.RunScript(Me, "addIns();", False)
            chkmsg.Checked = False
        End If
    End Sub
End Class
