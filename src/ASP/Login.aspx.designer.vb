Option Strict Off
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
'''<summary>
'''Login class.
'''</summary>
Public Class pp_login_aspx
    Inherits Global.PP_Login

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PP/Login.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/PP/Login.aspx"
            dependencies(1) = "~/PP/Login.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControltitName() As HtmlTitle
        Dim __ctrl As HtmlTitle = New HtmlTitle()
        Me.titName = __ctrl
        __ctrl.ID = "titName"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("Ellíder Patient Portal :: Login Screen"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        Dim __ctrl As HtmlMeta = New HtmlMeta()
        CType(__ctrl, IAttributeAccessor).SetAttribute("charset", "utf-8")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim __ctrl As HtmlLink = New HtmlLink()
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        __ctrl.Href = "img/favicon.ico"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlMeta
        Dim __ctrl As HtmlMeta = New HtmlMeta()
        CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
        __ctrl.Content = "IE=Edge;chrome=1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlMeta
        Dim __ctrl As HtmlMeta = New HtmlMeta()
        __ctrl.Name = "viewport"
        __ctrl.Content = "width=device-width, initial-scale=1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlMeta
        Dim __ctrl As HtmlMeta = New HtmlMeta()
        __ctrl.Name = "description"
        __ctrl.Content = "Ellíder Patient Portal- Login Screen"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim __ctrl As HtmlLink = New HtmlLink()
        __ctrl.Href = "CSS/Responsive.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim __ctrl As HtmlLink = New HtmlLink()
        __ctrl.Href = "CSS/liquid-slider.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HtmlLink
        Dim __ctrl As HtmlLink = New HtmlLink()
        __ctrl.Href = "CSS/animate.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HtmlLink
        Dim __ctrl As HtmlLink = New HtmlLink()
        __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlLink
        Dim __ctrl As HtmlLink = New HtmlLink()
        __ctrl.Href = "CSS/inner_css.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlLink
        Dim __ctrl As HtmlLink = New HtmlLink()
        __ctrl.Href = "CSS/buttons.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim __ctrl As HtmlHead = New HtmlHead("head")
        Dim titleCtrl As HtmlTitle = Me.__BuildControltitName()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(titleCtrl)
        Dim metaCharset As HtmlMeta = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(metaCharset)
        Dim linkIcon As HtmlLink = Me.__BuildControl__control4()
        __parser.AddParsedSubObject(linkIcon)
        Dim metaCompatible As HtmlMeta = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(metaCompatible)
        Dim metaViewport As HtmlMeta = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(metaViewport)
        Dim metaDescription As HtmlMeta = Me.__BuildControl__control7()
        __parser.AddParsedSubObject(metaDescription)
        Dim linkResponsive As HtmlLink = Me.__BuildControl__control8()
        __parser.AddParsedSubObject(linkResponsive)
        Dim linkSlider As HtmlLink = Me.__BuildControl__control9()
        __parser.AddParsedSubObject(linkSlider)
        Dim linkAnimate As HtmlLink = Me.__BuildControl__control10()
        __parser.AddParsedSubObject(linkAnimate)
        Dim linkJqueryUi As HtmlLink = Me.__BuildControl__control11()
        __parser.AddParsedSubObject(linkJqueryUi)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""js/jquery.min.js"" type=""text/javascript""></script>" & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-ui-1.10.0.custom.js""></script>" & vbCrLf & "       "))
        Dim linkInner As HtmlLink = Me.__BuildControl__control12()
        __parser.AddParsedSubObject(linkInner)
        Dim linkButtons As HtmlLink = Me.__BuildControl__control13()
        __parser.AddParsedSubObject(linkButtons)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 2780, True))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlscrptmgr() As ScriptManager
        Dim __ctrl As ScriptManager = New ScriptManager()
        Me.scrptmgr = __ctrl
        __ctrl.ID = "scrptmgr"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtUserName() As HtmlInputText
        Dim __ctrl As HtmlInputText = New HtmlInputText()
        Me.txtUserName = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtUserName"
        __ctrl.Name = "login"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "User Name / Mobile Number")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autofocus", "")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPassword() As HtmlInputPassword
        Dim __ctrl As HtmlInputPassword = New HtmlInputPassword()
        Me.txtPassword = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "password")
        __ctrl.ID = "txtPassword"
        __ctrl.Name = "password"
        CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Password")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivMessage() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divMessage = __ctrl
        __ctrl.ID = "divMessage"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;font-weight: bold;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnLogin() As HtmlButton
        Dim __ctrl As HtmlButton = New HtmlButton()
        Me.btnLogin = __ctrl
        __ctrl.ID = "btnLogin"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LogButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width:100%")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("  <!-- ""action-button shadow animate blue"" -->" & vbCrLf & "                            Login" & vbCrLf & "                        "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Signing in" & vbCrLf & "                                <img src=""img/loading.gif"" alt=""ajaxloader"" height=""32"" />" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgress1() As UpdateProgress
        Dim __ctrl As UpdateProgress = New UpdateProgress()
        Me.UpdateProgress1 = __ctrl
        __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
        __ctrl.ID = "UpdateProgress1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlInfoDiv() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.InfoDiv = __ctrl
        __ctrl.ID = "InfoDiv"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "W50 PDP02 FLT  LGShadow LGBorder ML20")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height:308px;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2780, 1381, True))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLoginDiv() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.LoginDiv = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "LoginDiv"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4161, 433, True))
        Dim userNameCtrl As HtmlInputText = Me.__BuildControltxtUserName()
        __parser.AddParsedSubObject(userNameCtrl)
        __parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                        <label for=""password"" style=""font-size: 14px; color: Gray;"">" & vbCrLf & "                            <i class=""icon-lock""></i>Password</label><br />" & vbCrLf & "                        "))
        Dim passwordCtrl As HtmlInputPassword = Me.__BuildControltxtPassword()
        __parser.AddParsedSubObject(passwordCtrl)
        __parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                        <br />" & vbCrLf & "                        "))
        Dim messageCtrl As HtmlGenericControl = Me.__BuildControldivMessage()
        __parser.AddParsedSubObject(messageCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class=""Clear"">" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
        Dim loginButton As HtmlButton = Me.__BuildControlbtnLogin()
        __parser.AddParsedSubObject(loginButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim progressCtrl As UpdateProgress = Me.__BuildControlUpdateProgress1()
        __parser.AddParsedSubObject(progressCtrl)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4594, 385, True))
        Dim infoCtrl As HtmlGenericControl = Me.__BuildControlInfoDiv()
        __parser.AddParsedSubObject(infoCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdSlideAnimation() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdSlideAnimation = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdSlideAnimation"
        __ctrl.Value = "1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivinsPatient() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divinsPatient = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divinsPatient"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "confirmation_popup")
        __ctrl.Visible = False
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", " width: 55%; margin-top: 17%; margin-left: 5%; position: fixed;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4979, 835, True))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtninsurance() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btninsurance = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
        __ctrl.ID = "btninsurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "addIns();")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "PPBtnclick")
        __ctrl.Value = "Click here to add/change insurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Click here to add/change insurance")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5814, 1240, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control21
        Return __ctrl
    End Function

    Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("PIC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnSupCode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22
        Return __ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("PIC_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidpucslno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23
        Return __ctrl
    End Function

    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("PUN_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidpicslno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24
        Return __ctrl
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("PIC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%;")
        Dim descLiteral As DataBoundLiteralControl = Me.__BuildControl__control21()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(descLiteral)
        Dim supCodeHidden As HtmlInputHidden = Me.__BuildControl__control22()
        __parser.AddParsedSubObject(supCodeHidden)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim pucSlnoHidden As HtmlInputHidden = Me.__BuildControl__control23()
        __parser.AddParsedSubObject(pucSlnoHidden)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                 "))
        Dim picSlnoHidden As HtmlInputHidden = Me.__BuildControl__control24()
        __parser.AddParsedSubObject(picSlnoHidden)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control26
        Return __ctrl
    End Function

    Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("PPC_DESC"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "Hidden1"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control27
        Return __ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("PPC_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%;")
        Dim descLiteral As DataBoundLiteralControl = Me.__BuildControl__control26()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(descLiteral)
        Dim codeHidden As HtmlInputHidden = Me.__BuildControl__control27()
        __parser.AddParsedSubObject(codeHidden)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As CheckBox
        Dim __ctrl As CheckBox = New CheckBox()
        __ctrl.ApplyStyleSheetSkin(Me)
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 18px;")
        __ctrl.ID = "chkRoWSelect"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "chkboxClass")
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "uncheckall(this)")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As HtmlTableCell
        Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 2%;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim selectCheck As CheckBox = Me.__BuildControl__control29()
        __parser.AddParsedSubObject(selectCheck)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As HtmlTableCellCollection)
        Dim descCell As HtmlTableCell = Me.__BuildControl__control20()
        __ctrl.Add(descCell)
        Dim planCell As HtmlTableCell = Me.__BuildControl__control25()
        __ctrl.Add(planCell)
        Dim selectCell As HtmlTableCell = Me.__BuildControl__control28()
        __ctrl.Add(selectCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlTableRow
        Dim __ctrl As HtmlTableRow = New HtmlTableRow()
        __ctrl.TemplateControl = Me
        __ctrl.ID = "trSup"
        Me.__BuildControl__control19(__ctrl.Cells)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim rowCtrl As HtmlTableRow = Me.__BuildControl__control18()
        __parser.AddParsedSubObject(rowCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrptinsurance() As Repeater
        Dim __ctrl As Repeater = New Repeater()
        Me.rptinsurance = __ctrl
        __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
        __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17))
        __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control30))
        __ctrl.ID = "rptinsurance"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btSave = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
        __ctrl.ID = "btSave"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "PPActionButton")
        __ctrl.Value = "Save"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Save")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClose() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnClose = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
        __ctrl.ID = "btnClose"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "PPActionButton")
        __ctrl.Value = "Close"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Close")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivinsuredmsg() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divinsuredmsg = __ctrl
        __ctrl.ID = "divinsuredmsg"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;    margin-top: 2%;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivinsurance() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divinsurance = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divinsurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "confirmation_popup")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", " width: 50%;display:none;border:2px; margin-top: 17%; margin-left: 5%; position: fixed;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   <div id=""InfoTitle""  class=""Infotitlemsg""> <b> Insurance Details</b> </div>" & vbCrLf & "                          "))
        Dim insuranceButton As HtmlInputButton = Me.__BuildControlbtninsurance()
        __parser.AddParsedSubObject(insuranceButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div style=""height:165px;overflow-y:auto;margin-top:6%;"">" & vbCrLf & "                          "))
        Dim insuranceRepeater As Repeater = Me.__BuildControlrptinsurance()
        __parser.AddParsedSubObject(insuranceRepeater)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                        <div style=""text-align:center"">" & vbCrLf & "                        "))
        Dim saveButton As HtmlInputButton = Me.__BuildControlbtSave()
        __parser.AddParsedSubObject(saveButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim closeButton As HtmlInputButton = Me.__BuildControlbtnClose()
        __parser.AddParsedSubObject(closeButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              "))
        Dim insuredMessage As HtmlGenericControl = Me.__BuildControldivinsuredmsg()
        __parser.AddParsedSubObject(insuredMessage)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                       "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlinsurance() As DropDownList
        Dim __ctrl As DropDownList = New DropDownList()
        Me.ddlinsurance = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.CssClass = "input_option"
        __ctrl.AutoPostBack = True
        __ctrl.ID = "ddlinsurance"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlnetwork() As DropDownList
        Dim __ctrl As DropDownList = New DropDownList()
        Me.ddlnetwork = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.CssClass = "input_option"
        __ctrl.ID = "ddlnetwork"
        __ctrl.AutoPostBack = True
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkip() As CheckBox
        Dim __ctrl As CheckBox = New CheckBox()
        Me.chkip = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "chkip"
        __ctrl.Enabled = False
        __ctrl.Text = "IP"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkop() As CheckBox
        Dim __ctrl As CheckBox = New CheckBox()
        Me.chkop = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "chkop"
        __ctrl.Enabled = False
        __ctrl.Text = "OP"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkmsg() As CheckBox
        Dim __ctrl As CheckBox = New CheckBox()
        Me.chkmsg = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "chkmsg"
        __ctrl.AutoPostBack = True
        __ctrl.Text = "Click here if Insurance is not on the list"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsaveins() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnsaveins = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
        __ctrl.ID = "btnsaveins"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "PPActionButton")
        __ctrl.Value = "Save"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Save")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnInsClose() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnInsClose = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
        __ctrl.ID = "btnInsClose"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "PPActionButton")
        __ctrl.Value = "Close"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Close")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnfrominsured() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnfrominsured = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
        __ctrl.ID = "btnfrominsured"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "PPActionButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
        __ctrl.Value = "Close"
        CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Close")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivinsmsg() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divinsmsg = __ctrl
        __ctrl.ID = "divinsmsg"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;    margin-top: 2%;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivAddIns() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivAddIns = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "DivAddIns"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "confirmation_popup")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", " width: 50%;display:none;border:2px; margin-top: 17%; margin-left: 5%; position: fixed;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7054, 433, True))
        Dim insuranceList As DropDownList = Me.__BuildControlddlinsurance()
        __parser.AddParsedSubObject(insuranceList)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7487, 341, True))
        Dim networkList As DropDownList = Me.__BuildControlddlnetwork()
        __parser.AddParsedSubObject(networkList)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7828, 268, True))
        Dim ipCheck As CheckBox = Me.__BuildControlchkip()
        __parser.AddParsedSubObject(ipCheck)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  "))
        Dim opCheck As CheckBox = Me.__BuildControlchkop()
        __parser.AddParsedSubObject(opCheck)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              </td>" & vbCrLf & "                          </tr>" & vbCrLf & "                          <tr>" & vbCrLf & "                               <td >" & vbCrLf & "                                    </td>" & vbCrLf & "                              <td>" & vbCrLf & "                                  "))
        Dim messageCheck As CheckBox = Me.__BuildControlchkmsg()
        __parser.AddParsedSubObject(messageCheck)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                 " & vbCrLf & "                              </td>" & vbCrLf & "                          </tr>" & vbCrLf & vbCrLf & "                            </table>" & vbCrLf & "                      <div style=""text-align:center"">" & vbCrLf & "                       "))
        Dim saveButton As HtmlInputButton = Me.__BuildControlbtnsaveins()
        __parser.AddParsedSubObject(saveButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim closeButton As HtmlInputButton = Me.__BuildControlbtnInsClose()
        __parser.AddParsedSubObject(closeButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              "))
        Dim fromInsuredButton As HtmlInputButton = Me.__BuildControlbtnfrominsured()
        __parser.AddParsedSubObject(fromInsuredButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          </div>" & vbCrLf & "                       "))
        Dim insMessage As HtmlGenericControl = Me.__BuildControldivinsmsg()
        __parser.AddParsedSubObject(insMessage)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim loginCtrl As HtmlGenericControl = Me.__BuildControlLoginDiv()
        __parser.AddParsedSubObject(loginCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""clear"">" & vbCrLf & "                "))
        Dim slideHidden As HtmlInputHidden = Me.__BuildControlhdSlideAnimation()
        __parser.AddParsedSubObject(slideHidden)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                "))
        Dim insPatientCtrl As HtmlGenericControl = Me.__BuildControldivinsPatient()
        __parser.AddParsedSubObject(insPatientCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   "))
        Dim insuranceCtrl As HtmlGenericControl = Me.__BuildControldivinsurance()
        __parser.AddParsedSubObject(insuranceCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
        Dim addInsCtrl As HtmlGenericControl = Me.__BuildControlDivAddIns()
        __parser.AddParsedSubObject(addInsCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupd1() As UpdatePanel
        Dim __ctrl As UpdatePanel = New UpdatePanel()
        Me.upd1 = __ctrl
        __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
        __ctrl.ID = "upd1"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlfrmLogin() As HtmlForm
        Dim __ctrl As HtmlForm = New HtmlForm()
        Me.frmLogin = __ctrl
        __ctrl.ID = "frmLogin"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim scriptManagerCtrl As ScriptManager = Me.__BuildControlscrptmgr()
        __parser.AddParsedSubObject(scriptManagerCtrl)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8096, 1004, True))
        Dim panelCtrl As UpdatePanel = Me.__BuildControlupd1()
        __parser.AddParsedSubObject(panelCtrl)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <iframe id=""CallingPageDiv"" style=""width: 700px; height: 600px; border: 0px; display: none"">" & vbCrLf & "    </iframe>" & vbCrLf & "    "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pp_login_aspx)
        Me.InitializeCulture()
        Dim headCtrl As HtmlHead = Me.__BuildControl__control2()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(headCtrl)
        Dim formCtrl As HtmlForm = Me.__BuildControlfrmLogin()
        __parser.AddParsedSubObject(formCtrl)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "<body>" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 9100, 5942, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(hdSlideAnimation.Value))
        Me.WriteUTF8ResourceString(__w, 15042, 7457, True)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1048600413
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
