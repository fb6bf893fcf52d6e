Namespace ASP
''' <summary>
''' Page class that builds the dietary home page's control tree and writes its script and markup; it
''' derives from Dietary_DietaryHome, fills that class's control fields such as RptrDietApp and
''' btSave, and reads ADecimal. The constructor loads shared resources the first time it runs.
''' FrameworkInitialize then builds the tree, and two content templates supply the master page's
''' "head" and "ContentPlaceHolder1" regions.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
Public Class dietary_dietaryhome_aspx
    Inherits Global.Dietary_DietaryHome

    ''' <summary>
    ''' Shared flag raised at the end of the constructor's setup block, so reading the string
    ''' resource and wrapping the dependency list happen once per application domain and later
    ''' instances skip them.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Shared handle to the page's string resource; every WriteUTF8ResourceString and
    ''' CreateResourceBasedLiteralControl call reads from it once FrameworkInitialize points the
    ''' page at it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the eight files this page depends on, built once and attached to each
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Dietary/DietaryHome.aspx"
        If (dietary_dietaryhome_aspx.__initialized = False) Then
            dietary_dietaryhome_aspx.__stringResource = Me.ReadStringResource()
            ' Dim dependencies(7) declares an upper bound of 7, so the array has eight slots,
            ' indices 0 to 7, and each one is filled below; adding a file means raising the bound
            ' as well.
            Dim dependencies(7) As String
            dependencies(0) = "~/Dietary/DietaryHome.aspx"
            dependencies(1) = "~/Dietary/DietaryHome.master"
            dependencies(2) = "~/Dietary/DietaryHome.master.vb"
            dependencies(3) = "~/UIComponents/Alerts.ascx"
            dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
            dependencies(5) = "~/UIComponents/ToolBar.ascx"
            dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
            dependencies(7) = "~/Dietary/DietaryHome.aspx.vb"
            dietary_dietaryhome_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' Raised only after both shared fields are assigned, so if either read above throws,
            ' the flag stays False and the next instance tries the setup again.
            dietary_dietaryhome_aspx.__initialized = True
        End If
        ' ScriptTimeout is counted in seconds, so this value, roughly 347 days, in effect lifts
        ' the time limit for the current request; the setting is honoured only when debug
        ' compilation is off.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False means handlers such as Page_Load are not bound to page events by their
    ''' names, so the base class must attach page events explicitly, for example with Handles.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes the head region by alternating chunks of the string resource with per-request values:
    ''' today's date, the CallTo request value, ADecimal and the OutletCode session value. Each
    ''' chunk stops partway through a script statement that the next Write completes, so the order
    ''' of writes is the order of the resulting script.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Chunks are read by offset and length and lie end to end: 0+14595 gives the next offset
        ' 14595, 14595+3694 gives 18289, and the run continues to 37995+10560 = 48555, where the
        ' header template's chunk begins. Changing one length shifts every later offset.
        Me.WriteUTF8ResourceString(__w, 0, 14595, True)
        ' DateTime.Today is the server's local date, and "MMM" takes the abbreviated month name
        ' from the current culture, so this text follows the request's culture.
        __w.Write(System.DateTime.Today.ToString("dd MMM yyyy"))
        ' Closes the quoted argument opened at the end of the preceding chunk, then opens the
        ' value for #txtSelectedDate, which the next line fills.
        __w.Write("');" & vbCrLf & vbCrLf & "            $('#txtSelectedDate').val('")
        ' Dashes are literal characters in a custom format string, so this form does not vary with
        ' culture, unlike the "/" used in the later date formats.
        __w.Write(System.DateTime.Today.ToString("dd-MM-yyyy"))
        Me.WriteUTF8ResourceString(__w, 14595, 3694, True)
        ' Request("CallTo") searches the query string, form, cookies and server variables in turn.
        ' JavaScriptStringEncode escapes quotes and backslashes so the value stays inside the
        ' surrounding script literal, and a missing value encodes to an empty string.
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("CallTo")))
        Me.WriteUTF8ResourceString(__w, 18289, 507, True)
        ' CallTo is written four times, each time read from Request again and encoded the same
        ' way, so any change to how it is emitted has to be made at all four writes.
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("CallTo")))
        Me.WriteUTF8ResourceString(__w, 18796, 479, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("CallTo")))
        Me.WriteUTF8ResourceString(__w, 19275, 535, True)
        __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("CallTo")))
        Me.WriteUTF8ResourceString(__w, 19810, 14787, True)
        ' Finishes a quoted argument opened at the end of the preceding chunk; the next three
        ' literals show ADecimal used as the digit count for toFixed on settled, refund and
        ' balance.
        __w.Write(ADecimal)
        __w.Write("');" & vbCrLf & "    settled = parseFloat(settled).toFixed('")
        ' JavaScript converts the quoted digit count to a number, so with ADecimal 2 a settled
        ' value of "12.5" becomes "12.50".
        __w.Write(ADecimal)
        __w.Write("');" & vbCrLf & "    refund = parseFloat(refund).toFixed('")
        __w.Write(ADecimal)
        __w.Write("');" & vbCrLf & "    balance = parseFloat(balance).toFixed('")
        __w.Write(ADecimal)
        Me.WriteUTF8ResourceString(__w, 34597, 3398, True)
        ' Write(Object) writes the value's text form, and a missing session key gives Nothing,
        ' which writes no characters, leaving the script literal empty.
        __w.Write(Session("OutletCode"))
        __w.Write("';" & vbCrLf & "    if ('")
        ' The second write of the outlet code starts the condition of an if statement; the
        ' comparison continues in the closing chunk, which ends at 37995+10560 = 48555.
        __w.Write(Session("OutletCode"))
        Me.WriteUTF8ResourceString(__w, 37995, 10560, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnDefaultRefTransCheck() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnDefaultRefTransCheck = __ctrl
        __ctrl.TemplateControl = Me
        ' The type attribute is set through IAttributeAccessor, mirroring the markup; the control
        ' stays an HtmlInputHidden whatever the attribute says.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnDefaultRefTransCheck"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnStopSlno() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnStopSlno = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnStopSlno"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtFromdate() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        ' Storing the control in txtFromdate works because the panel's content template that calls
        ' this builder is instantiated once; builders used inside repeater templates don't store
        ' their controls.
        Me.txtFromdate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtFromdate"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px;")
        ' The Mandatory class is only a CSS class; this builder attaches no validation.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtTodate() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = New System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtTodate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtTodate"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnShow() As System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputButton = New System.Web.UI.HtmlControls.HtmlInputButton()
        Me.btnShow = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.ID = "btnShow"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewButton")
        __ctrl.Value = "Show"
        ' Style is applied after Value; attribute order here doesn't affect the rendered result.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-left: 12px; width: 64px;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlchkCP() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        Me.chkCP = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "chkCP"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "left: 25px; margin-bottom: 8px;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllblCP() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' A label element whose caption is added as a child literal, so the text renders between
        ' its tags.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("label")
        Me.lblCP = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "lbl")
        __ctrl.ID = "lblCP"
        ' The for attribute is literal text and is not resolved to the checkbox's client ID.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("for", "chkCP")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-left: 30px;")
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Required Change Plan"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnParamNoDietGroup() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnParamNoDietGroup = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnParamNoDietGroup"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "ChkMarkall"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48555, 1731, True))
        __ctrl1 = Me.__BuildControl__control4()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50286, 500, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control6() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(9, 8)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                <tr class=""RwData"">" & vbCrLf & "                                    <td style=""text-align: center; width: 2%"" class=""tblRwIndx"">" & vbCrLf & "                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 8%"">" & vbCrLf & "                                        ")
        __ctrl.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; width: 7%"">" & vbCrLf & "                                        <div>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(3, vbCrLf & "                                        </div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; width: 5%"">" & vbCrLf & "                                        <div>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(4, vbCrLf & "                                        </div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; width: 15%"">" & vbCrLf & "                                        <img id=""imgPatient"" class=""PLink"" style=""width: 20px;height: 24px;"" src='")
        __ctrl.SetStaticString(5, "'" & vbCrLf & "                                                data-ptno='")
        __ctrl.SetStaticString(6, "' data-visitno='")
        __ctrl.SetStaticString(7, "' alt="""" />" & vbCrLf & "                                        <label class=""ClsPtName"">" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(8, vbCrLf & "                                        </label>" & vbCrLf & "                                        ")
        ' The bound slots are filled only when DataBinding fires, which happens as the repeater
        ' binds each item; before that they render empty.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control6
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads the current row from the RepeaterItem holding this literal. BindingContainer is cast
    ''' straight to RepeaterItem, so the literal must stay inside a repeater template.
    ''' Convert.ToString turns a DBNull column into an empty string and formats numbers with the
    ''' current culture.
    ''' </summary>
    Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' ItemIndex is zero-based, so the first row shows 1 and the tenth shows 10.
        target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("pt_no"), System.Globalization.CultureInfo.CurrentCulture))
        ' VB Format treats "/" as the culture's date separator, so a culture that uses dots prints
        ' day.month.year here.
        target.SetDataBoundString(2, System.Convert.ToString(Format(Container.DataItem("dbd_date"), "dd/MM/yyyy"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("BDC_NO"), System.Globalization.CultureInfo.CurrentCulture))
        ' IIf is an ordinary function, so both branches are evaluated: Photo and PatientPhoto are
        ' read even when the placeholder is chosen. A DBNull or empty PatientPhoto gives
        ' "../Img/nophoto.png". Otherwise Photo and PatientPhoto are joined with no separator, so
        ' "x/" and "p.jpg" give "x/p.jpg". Me.Eval reads the same row as Container.DataItem,
        ' through the page's current data-binding context.
        target.SetDataBoundString(4, System.Convert.ToString(IIf(Me.Eval("PatientPhoto").ToString() = "", "../Img/nophoto.png", Me.Eval("Photo") & Me.Eval("PatientPhoto")), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, System.Convert.ToString(Me.Eval("Pt_No"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(6, System.Convert.ToString(Me.Eval("ip_no"), System.Globalization.CultureInfo.CurrentCulture))
        ' The patient name is HTML-encoded before it becomes label text, so markup characters in a
        ' name show literally.
        target.SetDataBoundString(7, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("ptc_ptname"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control7() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnptname"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control7
        Return __ctrl
    End Function

    Public Sub __DataBinding__control7(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Binds the same column as the row's name label and as hdnPatName, so the name is held in
        ' three places, each bound on its own.
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("ptc_ptname"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control8() As System.Web.UI.DataBoundLiteralControl
        ' DataBoundLiteralControl(2, 1): static 0, the single bound slot, then static 1; the bound
        ' slot is the whole content of the change-plan cell.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: center; width: 2%"">" & vbCrLf & "                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control8
        Return __ctrl
    End Function

    Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Only a DBC_DIETCHANGE value equal to "Y" emits the change-plan icon; any other value,
        ' such as "N", leaves the cell empty. The icon markup is a fixed literal, so no encoding
        ' is applied.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("DBC_DIETCHANGE") = "Y", "<img   src='../img/Changeplan.png' id='imgDietstatus' title='Change Plan' style='height: 18px; width: 18px; ' />", ""), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control9() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnChangediet"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control9
        Return __ctrl
    End Function

    Public Sub __DataBinding__control9(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Carries the raw DBC_DIETCHANGE value, whereas the icon cell only tells "Y" apart from
        ' everything else.
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("DBC_DIETCHANGE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control10() As System.Web.UI.DataBoundLiteralControl
        ' DataBoundLiteralControl(4, 3): slot 0 closes the square div's class attribute, slot 1
        ' the circle div's class, and slot 2 is the calorie text inside the next cell.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(4, 3)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: center; width: 2%"">" & vbCrLf & "                                        <img class=""summary NewButton"" src=""../img/ExamSummary.png"" id=""imgsummary"" title=""Click to see diet summary"" style=""padding: 1px;margin-top: 0px;"" />" & vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: center; width: 2%"">" & vbCrLf & "                                        <div id=""square"" class='")
        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                            <div id=""circle"" class='")
        __ctrl.SetStaticString(2, "'>" & vbCrLf & "                                            </div>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; width: 8%"">" & vbCrLf & "                                        <div>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(3, vbCrLf & "                                        </div>" & vbCrLf & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control10
        Return __ctrl
    End Function

    Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Both class choices test DBC_DIETTYPE the same way, so square and circle always agree:
        ' "V" gives classVSquare and classVCircle, "N" gives classNVSquare and classNVCircle, and
        ' anything else gives dispnone to both. The nested IIf evaluates every branch, and the
        ' branches are all constants.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("DBC_DIETTYPE") = "V", "classVSquare", IIf(Container.DataItem("DBC_DIETTYPE") = "N", "classNVSquare", "dispnone")), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(IIf(Container.DataItem("DBC_DIETTYPE") = "V", "classVCircle", IIf(Container.DataItem("DBC_DIETTYPE") = "N", "classNVCircle", "dispnone")), System.Globalization.CultureInfo.CurrentCulture))
        ' Converted with the current culture, so a value of 1250.5 shows as "1250,5" where the
        ' decimal separator is a comma; HidTotalCalorie gets the same conversion.
        target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("DBN_TOTALCALORY"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control11() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "HidTotalCalorie"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control11
        Return __ctrl
    End Function

    Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Holds the same calorie total as the visible cell, in the same culture-formatted text.
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("DBN_TOTALCALORY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control12() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left; width: 25%; white-space: initial;"">" & vbCrLf & "                                        <div>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(1, vbCrLf & "                                        </div>" & vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td style=""text-align: left; align-content: flex-start; width: 7%"">" & vbCrLf & "                                        <div>" & vbCrLf & "                                            ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control12
        Return __ctrl
    End Function

    Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Remarks are free text, so they are HTML-encoded; a DBNull remark gives an empty cell.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("DBC_REMARKS"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control13() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox = New System.Web.UI.HtmlControls.HtmlInputCheckBox()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkApprove"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Approve")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control14() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdndbslno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control14
        Return __ctrl
    End Function

    ''' <summary>
    ''' Holds the row's db_slno, the only row key among these hidden inputs apart from pt_no and
    ''' ip_no.
    ''' </summary>
    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("db_slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnAdvance"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15
        Return __ctrl
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("ADVANCE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control16() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnSettled"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control16
        Return __ctrl
    End Function

    Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("SETTLED"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control17() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnRefund"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17
        Return __ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("REFUND"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control18() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnBalance"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control18
        Return __ctrl
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("BALANCE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        ' hdnPtNo, hdnPatName and hdnipno repeat values already bound into the visible row (pt_no,
        ' ptc_ptname, ip_no) as hidden inputs.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnPtNo"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control19
        Return __ctrl
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("pt_no"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnPatName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control20
        Return __ctrl
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("ptc_ptname"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnipno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control21
        Return __ctrl
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.Value = System.Convert.ToString(Container.DataItem("ip_no"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control6()
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl3 As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl5 As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl7 As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControl__control7()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control8()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControl__control9()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control10()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControl__control11()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControl__control12()
        __parser.AddParsedSubObject(__ctrl7)
        __ctrl8 = Me.__BuildControl__control13()
        __parser.AddParsedSubObject(__ctrl8)
        ' This chunk between the approval checkbox and the hidden inputs starts at 50786, where
        ' the header's chunks end, and is 687 long, so the next resource chunk starts at 51473.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50786, 687, True))
        __ctrl9 = Me.__BuildControl__control14()
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        __ctrl10 = Me.__BuildControl__control15()
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        __ctrl11 = Me.__BuildControl__control16()
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        __ctrl12 = Me.__BuildControl__control17()
        __parser.AddParsedSubObject(__ctrl12)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        __ctrl13 = Me.__BuildControl__control18()
        __parser.AddParsedSubObject(__ctrl13)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        __ctrl14 = Me.__BuildControl__control19()
        __parser.AddParsedSubObject(__ctrl14)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        __ctrl15 = Me.__BuildControl__control20()
        __parser.AddParsedSubObject(__ctrl15)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        __ctrl16 = Me.__BuildControl__control21()
        __parser.AddParsedSubObject(__ctrl16)
        ' Closes the last cell and the row that control6's first static string opened.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </tbody> </table>" & vbCrLf & "                            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRptrDietApp() As System.Web.UI.WebControls.Repeater
        Dim __ctrl As System.Web.UI.WebControls.Repeater = New System.Web.UI.WebControls.Repeater()
        Me.RptrDietApp = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control22))
        __ctrl.ID = "RptrDietApp"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivDietDtl() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Server-side div holding only whitespace here; it is stored in divDietDtl so server code
        ' can reach it.
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divDietDtl = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divDietDtl"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 230px; width: 100%; padding: 4px; box-sizing: border-box")
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnForDietCancel() As System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputButton = New System.Web.UI.HtmlControls.HtmlInputButton()
        Me.btnForDietCancel = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.ID = "btnForDietCancel"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl7 As System.Web.UI.WebControls.Repeater
        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputButton
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' Chunks here continue the sequence: 51473+368 = 51841, 51841+377 = 52218, and 52218+1771
        ' = 53989, where __RenderContent2's first chunk starts.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51473, 368, True))
        __ctrl1 = Me.__BuildControltxtFromdate()
        __parser.AddParsedSubObject(__ctrl1)
        ' The "To" label is plain markup, not a server control, so it has no field on the page.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <label class=""lbl"" for=""txtTodate"">To</label>" & vbCrLf & "                        "))
        __ctrl2 = Me.__BuildControltxtTodate()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        __ctrl3 = Me.__BuildControlbtnShow()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        __ctrl4 = Me.__BuildControlchkCP()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControllblCP()
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51841, 377, True))
        __ctrl6 = Me.__BuildControlhdnParamNoDietGroup()
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        __ctrl7 = Me.__BuildControlRptrDietApp()
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52218, 1771, True))
        __ctrl8 = Me.__BuildControldivDietDtl()
        __parser.AddParsedSubObject(__ctrl8)
        ' Closes two divs opened by earlier resource chunks in this template, so those chunks and
        ' this literal must change together.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                </div>" & vbCrLf & "                "))
        __ctrl9 = Me.__BuildControlbtnForDietCancel()
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24() As System.Web.UI.AsyncPostBackTrigger
        Dim __ctrl As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        __ctrl.ControlID = "btnShow"
        __ctrl.EventName = "ServerClick"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control25() As System.Web.UI.AsyncPostBackTrigger
        Dim __ctrl As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        ' Same async refresh for the hidden cancel button's ServerClick.
        __ctrl.ControlID = "btnForDietCancel"
        __ctrl.EventName = "ServerClick"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As System.Web.UI.AsyncPostBackTrigger
        Dim __ctrl As System.Web.UI.AsyncPostBackTrigger = New System.Web.UI.AsyncPostBackTrigger()
        ' btSave sits outside UpdatePanel1, directly in ContentPlaceHolder1, so without this
        ' trigger its Click would cause a full postback. The event name is Click because it is a
        ' WebControls.Button, not an HTML control.
        __ctrl.ControlID = "btSave"
        __ctrl.EventName = "Click"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As System.Web.UI.UpdatePanelTriggerCollection)
        Dim __ctrl1 As System.Web.UI.AsyncPostBackTrigger = Me.__BuildControl__control24()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.AsyncPostBackTrigger = Me.__BuildControl__control25()
        __ctrl.Add(__ctrl2)
        Dim __ctrl3 As System.Web.UI.AsyncPostBackTrigger = Me.__BuildControl__control26()
        __ctrl.Add(__ctrl3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
        Dim __ctrl As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        Me.UpdatePanel1 = __ctrl
        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        __ctrl.ID = "UpdatePanel1"
        Me.__BuildControl__control23(__ctrl.Triggers)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivaplist() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.divaplist = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divaplist"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: none; margin-top: 7px;")
        Dim __ctrl1 As System.Web.UI.UpdatePanel
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        __ctrl1 = Me.__BuildControlUpdatePanel1()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnCancelActionFor() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnCancelActionFor = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnCancelActionFor"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdncanceldiet() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdncanceldiet = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdncanceldiet"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnautorepeate() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnautorepeate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnautorepeate"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnCancelipno() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnCancelipno = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnCancelipno"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtSave() As System.Web.UI.WebControls.Button
        Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btSave = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btSave"
        __ctrl.CssClass = "NewButton"
        ' AccessKey "S" lets Alt+S activate the button in most browsers, matching the caption.
        __ctrl.AccessKey = "S"
        __ctrl.Text = "Save[Alt+S]"
        ' A WebControl keeps attributes it doesn't model in its Attributes collection, so "Style"
        ' is rendered as written, alongside the class from CssClass.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "position: absolute; width: 100px; right: 68px;")
        ' With UseSubmitBehavior False the button renders as type "button" and posts back through
        ' the page's postback script instead of submitting the form directly.
        __ctrl.UseSubmitBehavior = False
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnFrstDbsno() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnFrstDbsno = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnFrstDbsno"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnns() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnns = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnns"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnRindex() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = New System.Web.UI.HtmlControls.HtmlInputHidden()
        Me.hdnRindex = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnRindex"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnDefaultRefTransCheck()
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl8 As System.Web.UI.WebControls.Button
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlhdnStopSlno()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControldivaplist()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlhdnCancelActionFor()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControlhdncanceldiet()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControlhdnautorepeate()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControlhdnCancelipno()
        __parser.AddParsedSubObject(__ctrl7)
        __ctrl8 = Me.__BuildControlbtSave()
        __parser.AddParsedSubObject(__ctrl8)
        __ctrl9 = Me.__BuildControlhdnFrstDbsno()
        __parser.AddParsedSubObject(__ctrl9)
        __ctrl10 = Me.__BuildControlhdnns()
        __parser.AddParsedSubObject(__ctrl10)
        __ctrl11 = Me.__BuildControlhdnRindex()
        __parser.AddParsedSubObject(__ctrl11)
        ' The render delegate replaces the container's normal child rendering, so a child that the
        ' delegate doesn't render by index never reaches the output.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes ContentPlaceHolder1 by alternating resource chunks and fixed literals with the eleven
    ''' children in order. The chunks continue from 53989: 53989+1029 = 55018, and so on up to
    ''' 65772+1329 = 67101, where the final chunk ends.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.WriteUTF8ResourceString(__w, 53989, 1029, True)
        ' Today's date goes inside an attribute value opened by the preceding chunk; "/" is the
        ' culture's date separator here, as in the row dates.
        __w.Write(System.DateTime.Today.ToString("dd/MM/yyyy"))
        ' txtDocScreen is plain markup with no server-side field, so it is reachable only in the
        ' browser.
        __w.Write("' />" & vbCrLf & "        <input type=""hidden"" id=""txtDocScreen"" />" & vbCrLf & vbCrLf & "        ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' divCancelDietMsgBox starts hidden and is placed by absolute positioning;
        ' hdnCancelActionFor, Controls(3), is rendered as its first content.
        __w.Write(vbCrLf & vbCrLf & "    <div style='width: 30%; display: none; top: 30%; left: 35%; position: absolute' class=""LGBorder LGShadow""" & vbCrLf & "        id=""divCancelDietMsgBox"">" & vbCrLf & "        ")
        parameterContainer.Controls(3).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 55018, 1676, True)
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(6).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 56694, 3517, True)
        ' Controls(7) is btSave, rendered between two resource chunks (56694+3517 = 60211, then
        ' 60211+5561 = 65772).
        parameterContainer.Controls(7).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 60211, 5561, True)
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "                ")
        parameterContainer.Controls(10).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 65772, 1329, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As dietary_dietaryhome_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/Dietary/DietaryHome.master"
        Me.InitializeCulture()
        Me.AddContentTemplate("head", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("ContentPlaceHolder1", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' With a master page, only whitespace may sit outside Content regions; these two line
        ' breaks are that whitespace.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(dietary_dietaryhome_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(dietary_dietaryhome_aspx.__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1121347861
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
