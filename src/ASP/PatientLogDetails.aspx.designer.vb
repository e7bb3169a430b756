Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_patientlogdetails_aspx
        Inherits Global.EMR_PatientLogDetails

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/EMR/PatientLogDetails.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/PatientLogDetails.aspx"
                dependencies(1) = "~/EMR/PatientLogDetails.aspx.vb"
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
        Private Function __BuildControlScriptManager2() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager2 = manager
            manager.ID = "ScriptManager2"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divLoadStatus"" style=""top: 40px"">Working...Please Wait...</div>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim progress As New UpdateProgress()
            updateProgress1 = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
            progress.ID = "updateProgress1"
            Return progress
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <li>All</li>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(1, vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control6
            Return literal
        End Function

        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(item.DataItem("LOGTYPE"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlGenericControl
            Dim listItem As New HtmlGenericControl("li")
            listItem.TemplateControl = Me
            listItem.ID = "liName"
            Dim literal As DataBoundLiteralControl = __BuildControl__control6()
            Dim parser As IParserAccessor = listItem
            parser.AddParsedSubObject(literal)
            Return listItem
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim listItem As HtmlGenericControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
            listItem = __BuildControl__control5()
            parser.AddParsedSubObject(listItem)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptLogType() As Repeater
            Dim repeater As New Repeater()
            rptLogType = repeater
            repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
            repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4))
            repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
            repeater.ID = "rptLogType"
            Return repeater
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivFileCategoryList() As HtmlGenericControl
            Dim division As New HtmlGenericControl("div")
            divFileCategoryList = division
            division.ID = "divFileCategoryList"
            CType(division, IAttributeAccessor).SetAttribute("style", "width: 15%; float: left; height: 99%; box-sizing: border-box;")
            CType(division, IAttributeAccessor).SetAttribute("class", " LGBorder")
            Dim repeater As Repeater
            Dim parser As IParserAccessor = division
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <h1>log types</h1>" & vbCrLf & "                    <ul>" & vbCrLf & "                        "))
            repeater = __BuildControlrptLogType()
            parser.AddParsedSubObject(repeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    </ul>" & vbCrLf & "                "))
            Return division
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 937, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(6, 5)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                  " & vbCrLf & "                                        <tr class=""TableData"">" & vbCrLf & "                                            " & vbCrLf & "                                            <td nowrap>" & vbCrLf & "                                                ")
            literal.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
            literal.SetStaticString(2, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td nowrap>" & vbCrLf & "                                                ")
            literal.SetStaticString(3, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
            literal.SetStaticString(4, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>")
            literal.SetStaticString(5, "</td>" & vbCrLf & vbCrLf & "                                        </tr>" & vbCrLf & "                                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control11
            Return literal
        End Function

        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(DirectCast(item.DataItem("ENTRYDATE"), DateTime).ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(item.DataItem("LOGTYPE"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, Convert.ToString(item.DataItem("ACTIONHEAD"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(3, Convert.ToString(item.DataItem("ACTIONWITH"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(4, Convert.ToString(item.DataItem("ACTIONREMARKS"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control11()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </tbody>" & vbCrLf & "                        </table>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptPatientLOgDet() As Repeater
            Dim repeater As New Repeater()
            rptPatientLOgDet = repeater
            repeater.TemplateControl = Me
            repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
            repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
            repeater.ID = "rptPatientLOgDet"
            Return repeater
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtLogType() As Button
            Dim button As New Button()
            btLogType = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btLogType"
            CType(button, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidLogType() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidLogType = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidLogType"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim repeater As Repeater
            Dim button As Button
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            repeater = __BuildControlrptPatientLOgDet()
            parser.AddParsedSubObject(repeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            button = __BuildControlbtLogType()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            hidden = __BuildControlhidLogType()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btLogType"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = __BuildControl__control14()
            __ctrl.Add(trigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
            panel.ID = "UpdatePanel1"
            __BuildControl__control13(panel.Triggers)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim division As HtmlGenericControl
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            manager = __BuildControlScriptManager2()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "           "))
            progress = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(937, 1258, True))
            division = __BuildControldivFileCategoryList()
            parser.AddParsedSubObject(division)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                <div id=""divPatientLogDet"" style=""width: 83%; float: left; height: 99%; overflow: auto;"">" & vbCrLf & "                    "))
            panel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                " & vbCrLf & "            </div>" & vbCrLf & "            </div>" & vbCrLf & "            <!-- File View Div Started -->" & vbCrLf & "    "))
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_patientlogdetails_aspx)
            Me.InitializeCulture()
            Dim form As HtmlForm = __BuildControlform1()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(form)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 2195, 1001, True)
            __w.Write(System.Web.HttpUtility.HtmlEncode(Request.Item("Popup")))
            Me.WriteUTF8ResourceString(__w, 3196, 4618, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 721874646
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
