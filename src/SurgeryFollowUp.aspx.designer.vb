Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class theatre_surgeryfollowup_aspx
    Inherits Global.Theatre_SurgeryFollowUp

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Theatre/SurgeryFollowUp.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies() As String = New String(1) {}
            dependencies(0) = "~/Theatre/SurgeryFollowUp.aspx"
            dependencies(1) = "~/Theatre/SurgeryFollowUp.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divLoadStatus"">" & vbCrLf & "                        Processing. Please Wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgress1() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        UpdateProgress1 = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
        ctrl.ID = "UpdateProgress1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 325, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(1, vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control7
        Return ctrl
    End Function

    Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnTbSlNo"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control8
        Return ctrl
    End Function

    Public Sub __DataBinding__control8(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Convert.ToString(container.DataItem("SR_SLNO"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(1, "</td>" & vbCrLf & "                                    <td class=""TrimTextShort"" title=""")
        ctrl.SetStaticString(2, """>")
        ctrl.SetStaticString(3, vbCrLf & "                                        ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control9
        Return ctrl
    End Function

    Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, New GenFunction().GetDateString(CDate(container.DataItem("SRD_DATE")), "dd/MM/yyyy"))
        target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SRC_DESC"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SRC_DESC"), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSurgeryName"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control10
        Return ctrl
    End Function

    Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataBindingExpressionBuilderTarget As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(dataBindingExpressionBuilderTarget.BindingContainer, RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = Convert.ToString(container.DataItem("SRC_DESC"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As DataBoundLiteralControl
        Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>")
        ctrl.SetStaticString(1, "</td>" & vbCrLf & "                                    <td class=""TrimTextLong"" title=""")
        ctrl.SetStaticString(2, """>")
        ctrl.SetStaticString(3, "</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control11
        Return ctrl
    End Function

    Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("DOC_NAME"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("ICC_DESC"), CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("ICC_DESC"), CultureInfo.CurrentCulture)))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        Dim rowStart As DataBoundLiteralControl = __BuildControl__control7()
        Dim tbSlNo As HtmlInputHidden
        Dim surgeryCells As DataBoundLiteralControl
        Dim surgeryName As HtmlInputHidden
        Dim doctorCells As DataBoundLiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(rowStart)
        tbSlNo = __BuildControl__control8()
        parser.AddParsedSubObject(tbSlNo)
        surgeryCells = __BuildControl__control9()
        parser.AddParsedSubObject(surgeryCells)
        surgeryName = __BuildControl__control10()
        parser.AddParsedSubObject(surgeryName)
        doctorCells = __BuildControl__control11()
        parser.AddParsedSubObject(doctorCells)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </tbody>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrptSurgeryListView() As Repeater
        Dim ctrl As Repeater = New Repeater()
        rptSurgeryListView = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control5))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
        ctrl.ID = "rptSurgeryListView"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlspnSurName() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        spnSurName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "spnSurName"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "HeadInfo")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlspnSurDate() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        spnSurDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "spnSurDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "HeadInfo")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivFollowupTblContainer() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divFollowupTblContainer = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divFollowupTblContainer"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableContainer")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrganCategory() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtOrganCategory = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtOrganCategory"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnOrganCatCode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnOrganCatCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnOrganCatCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivControlContainer() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divControlContainer = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divControlContainer"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder ControlContainer")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShowFollowup() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btnShowFollowup = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnShowFollowup"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnDecimal() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnDecimal = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDecimal"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedSrSlNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnSelectedSrSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelectedSrSlNo"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedSurDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnSelectedSurDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelectedSurDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedFupDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnSelectedFupDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelectedFupDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedSurgeryName() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnSelectedSurgeryName = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelectedSurgeryName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSaveMode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnSaveMode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSaveMode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelectedTfUnId() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnSelectedTfUnId = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelectedTfUnId"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSelSurgLstRowNum() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnSelSurgLstRowNum = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnSelSurgLstRowNum"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim surgeryList As Repeater
        Dim selectedSrSlNo As HtmlInputHidden
        Dim selectedSurDate As HtmlInputHidden
        Dim selectedFupDate As HtmlInputHidden
        Dim selectedSurgeryName As HtmlInputHidden
        Dim saveMode As HtmlInputHidden
        Dim selectedTfUnId As HtmlInputHidden
        Dim selSurgLstRowNum As HtmlInputHidden
        Dim surName As HtmlGenericControl
        Dim surDate As HtmlGenericControl
        Dim followupTblContainer As HtmlGenericControl
        Dim organCategory As HtmlInputText
        Dim organCatCode As HtmlInputHidden
        Dim controlContainer As HtmlGenericControl
        Dim showFollowup As HtmlInputButton
        Dim decimalField As HtmlInputHidden
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""divSurgeryList"" class=""LGBorder UpperContentDiv"">" & vbCrLf & "                        "))
        surgeryList = __BuildControlrptSurgeryListView()
        parser.AddParsedSubObject(surgeryList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(325, 221, True))
        surName = __BuildControlspnSurName()
        parser.AddParsedSubObject(surName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </span>" & vbCrLf & vbCrLf & "                            <span id=""spnRightHead"" class=""RightHead"">Surgery Date: " & vbCrLf & "                                "))
        surDate = __BuildControlspnSurDate()
        parser.AddParsedSubObject(surDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </span>" & vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                        "))
        followupTblContainer = __BuildControldivFollowupTblContainer()
        parser.AddParsedSubObject(followupTblContainer)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(546, 142, True))
        organCategory = __BuildControltxtOrganCategory()
        parser.AddParsedSubObject(organCategory)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        organCatCode = __BuildControlhdnOrganCatCode()
        parser.AddParsedSubObject(organCatCode)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(688, 72, True))
        controlContainer = __BuildControldivControlContainer()
        parser.AddParsedSubObject(controlContainer)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(760, 313, True))
        showFollowup = __BuildControlbtnShowFollowup()
        parser.AddParsedSubObject(showFollowup)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
        decimalField = __BuildControlhdnDecimal()
        parser.AddParsedSubObject(decimalField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                    "))
        selectedSrSlNo = __BuildControlhdnSelectedSrSlNo()
        parser.AddParsedSubObject(selectedSrSlNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        selectedSurDate = __BuildControlhdnSelectedSurDate()
        parser.AddParsedSubObject(selectedSurDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        selectedFupDate = __BuildControlhdnSelectedFupDate()
        parser.AddParsedSubObject(selectedFupDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        selectedSurgeryName = __BuildControlhdnSelectedSurgeryName()
        parser.AddParsedSubObject(selectedSurgeryName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        saveMode = __BuildControlhdnSaveMode()
        parser.AddParsedSubObject(saveMode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        selectedTfUnId = __BuildControlhdnSelectedTfUnId()
        parser.AddParsedSubObject(selectedTfUnId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        selSurgLstRowNum = __BuildControlhdnSelSurgLstRowNum()
        parser.AddParsedSubObject(selSurgLstRowNum)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDailyVisitEntry() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        DailyVisitEntry = ctrl
        ctrl.ID = "DailyVisitEntry"
        ctrl.Method = "post"
        Dim scriptManager As ScriptManager
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        scriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <div id=""DivSummary"" class=""LGBorder SummaryInfo"">" & vbCrLf & "            "))
        progress = __BuildControlUpdateProgress1()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1073, 58, True))
        panel = __BuildControl__control3()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As theatre_surgeryfollowup_aspx)
        Me.InitializeCulture()
        Dim form As HtmlForm = __BuildControlDailyVisitEntry()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(form)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 1131, 1599, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
        Me.WriteUTF8ResourceString(__w, 2730, 1535, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
        __w.Write("';" & vbCrLf & "                SelData.srSlno = $('#hdnSelectedSrSlNo').val();" & vbCrLf & "                SelData.ptNo = '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
        Me.WriteUTF8ResourceString(__w, 4265, 2918, True)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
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
        Return 1834398544
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
