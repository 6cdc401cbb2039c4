Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Builds the control tree for the pending cleaning request page in code. The tree has a head
    ''' with a title, an icon and stylesheets, and a form holding a ScriptManager, an UpdateProgress
    ''' and one conditional UpdatePanel. The panel's template lays out page-level hidden fields, a
    ''' paged GridView of pending requests, a hidden search button, and the inputs of two dialogs,
    ''' Cleaned and Hold; the static markup between them is cut from one shared string resource by
    ''' offset and length. FrameworkInitialize points the page at that resource, builds the tree
    ''' through nested builder methods in document order, and attaches the file dependencies. Grid
    ''' cells get their values later, when rows are data-bound: the DataBind and DataBinding
    ''' handlers each read columns of the current row through Eval. The shared fields are filled by
    ''' the first constructor run and read on every later request.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class hk_pendingcleaningrequest_aspx
        Inherits Global.HK_PendingCleaningRequest

        ''' <summary>
        ''' These are shared by all instances in the application domain, so the string resource and
        ''' the dependency list are read only by the first instance.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's markup resource. FrameworkInitialize hands it to
        ''' SetStringResourcePointer on every request, and every CreateResourceBasedLiteralControl
        ''' offset in this class refers into it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' The wrapped list of this page's two source files. FrameworkInitialize attaches it to
        ''' each instance through AddWrappedFileDependencies, so that the page's build is tied to
        ''' both files.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' ASP.NET creates a new page instance for each request, so this constructor runs once per
        ''' request; only the static block inside it is skipped after the first run.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' This is set before anything else. Relative URLs resolve against this page's folder:
            ' "css/HkStyle.css" becomes ~/HK/css/HkStyle.css, while "../CSS/EMRStyle.css" becomes
            ' ~/CSS/EMRStyle.css.
            Me.AppRelativeVirtualPath = "~/HK/PendingCleaningRequest.aspx"
            ' No lock guards this check. Concurrent first requests can each run the block, and
            ' each one overwrites the shared fields.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' VB array bounds are inclusive, so Dim dependencies(1) makes a two-slot array,
                ' index 0 for the markup file and index 1 for the code file.
                Dim dependencies(1) As String
                dependencies(0) = "~/HK/PendingCleaningRequest.aspx"
                dependencies(1) = "~/HK/PendingCleaningRequest.aspx.vb"
                ' The paths are passed app-relative; GetWrappedFileDependencies turns them into
                ' the form that AddWrappedFileDependencies expects later in FrameworkInitialize.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared fields have been assigned, so later
                ' constructions skip the block and reuse those values.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds: 30,000,000 s is about 347 days, so this limit never
            ' cuts a request short in practice. ASP.NET applies it only when compilation debug is
            ' off. Because it is set in the constructor, every request for this page gets it.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' With this False, handlers such as Page_Load are not wired by name. They run only
                ' if attached explicitly, for example with Handles.
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the title element; its text is a literal child, which HtmlTitle renders between
        ''' the title tags.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("House Keeping"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the favicon link. Like the stylesheet links, its relative href resolves against
        ''' the page folder, so "../Img/favicon.ico" points to the Img folder at the application
        ''' root.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ' HtmlLink has no property for rel, so the value goes through IAttributeAccessor
            ' straight into the control's attribute collection and renders as written.
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            ctrl.Href = "../Img/favicon.ico"
            Return ctrl
        End Function

        ''' <summary>
        ''' The page-folder stylesheet is linked before the shared EMR stylesheets, so where rules
        ''' have equal specificity, those later files win over this one.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "css/HkStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' This shared stylesheet comes after EMRStyle.css, so its rules override that file's rules
        ''' of equal specificity.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike the other stylesheet links, this one sets no type attribute; browsers still treat
        ''' a rel=stylesheet link as CSS without it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        ''' <summary>
        ''' The date-time picker stylesheet is linked last of all, so its rules take precedence over
        ''' earlier files at equal specificity.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the head. Children render in the order they are added: the title, the six links,
        ''' then the first resource slice. Because this is a server-side HtmlHead, the page's Header
        ''' property refers to it once it initializes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim pageTitle As HtmlTitle = Me.__BuildControl__control3()
            Dim iconLink, hkStyleLink, emrStyleLink, patientRecordLink, jqueryUiLink, dateTimePickerLink As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(pageTitle)
            iconLink = Me.__BuildControl__control4()
            parser.AddParsedSubObject(iconLink)
            hkStyleLink = Me.__BuildControl__control5()
            parser.AddParsedSubObject(hkStyleLink)
            emrStyleLink = Me.__BuildControl__control6()
            parser.AddParsedSubObject(emrStyleLink)
            patientRecordLink = Me.__BuildControl__control7()
            parser.AddParsedSubObject(patientRecordLink)
            jqueryUiLink = Me.__BuildControl__control8()
            parser.AddParsedSubObject(jqueryUiLink)
            dateTimePickerLink = Me.__BuildControl__control9()
            parser.AddParsedSubObject(dateTimePickerLink)
            ' Resource slices tile the string end to end: 0 + 23005 = 23005, 23005 + 347 = 23352,
            ' 23352 + 771 = 24123, and so on up to 27825 + 302 = 28127. Changing the length of one
            ' slice shifts the offset of every slice after it.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 23005, True))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the page's ScriptManager and stores it in the ScriptManager1 member, so
        ''' code-behind works on this same instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            ' Only one ScriptManager is allowed per page, and it must come before the
            ' UpdateProgress and UpdatePanel in the form. The build order of the form keeps it
            ' first.
            ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the progress template with a fixed status div. Its inline top of -30px takes
        ''' effect only if the divLoadStatus class gives the div a CSS position.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: -30px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Builds the UpdateProgress that shows the status div during async postbacks. It is stored
        ''' in the UpdateProgess1 member before its template is attached.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgess1() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            UpdateProgess1 = ctrl
            ' With no AssociatedUpdatePanelID set, this template shows for any async postback on
            ' the page, after the default DisplayAfter delay of 500 ms.
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            ctrl.ID = "UpdateProgess1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Page-level hidden fields like this one get no value here. Any value that client script
        ''' or code-behind writes is posted back and loaded into Value on the next request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidHeight() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidHeight = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidHeight"
            Return ctrl
        End Function

        ''' <summary>
        ''' The page-level hidClPlaceMain is a separate control from the per-row hidClPlace in the
        ''' grid; it sits directly in the panel, not in a row's naming container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidClPlaceMain() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidClPlaceMain = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidClPlaceMain"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidClPlNoMain() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidClPlNoMain = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidClPlNoMain"
            Return ctrl
        End Function

        ''' <summary>
        ''' hidDate and hidCdate are two separate hidden fields. Their values are set only outside
        ''' this class, so nothing here links one to the other.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidDate() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidCdate() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidCdate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCdate"
            Return ctrl
        End Function

        ''' <summary>
        ''' A hidden field rendered with an empty value; it keeps whatever value is posted to it
        ''' across async postbacks of the panel.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidFlag() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidFlag = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFlag"
            Return ctrl
        End Function

        ''' <summary>
        ''' This page-level hidReqTime lives in the panel, while each grid row builds its own
        ''' hidReqTime; the two are reached by different paths.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidReqTime() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidReqTime = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidReqTime"
            Return ctrl
        End Function

        ''' <summary>
        ''' Plain data rows are 25 px tall.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(25.0R, UnitType.Pixel)
        End Sub

        ''' <summary>
        ''' Alternating rows get the same 25 px as plain rows, so row height does not alternate; any
        ''' visual alternation has to come from other style settings.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(25.0R, UnitType.Pixel)
        End Sub

        ''' <summary>
        ''' The header row is 1 px shorter than the data rows, at 24 px.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.Height = New Unit(24.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As PagerSettings)
            ' NumericFirstLast shows page numbers plus First and Last links, with the default of
            ' 10 numbers at a time.
            __ctrl.Mode = PagerButtons.NumericFirstLast
            ' NumericFirstLast uses FirstPageText and LastPageText for the links placed around the
            ' page numbers.
            __ctrl.FirstPageText = "First"
            __ctrl.NextPageText = "Next"
            __ctrl.PreviousPageText = "Prev."
            __ctrl.LastPageText = "Last"
        End Sub

        ''' <summary>
        ''' The pager row gets only the pgr class; its look comes from the linked stylesheets.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "pgr"
        End Sub

        ''' <summary>
        ''' Builds the serial-number literal for one row. The grid runs this once per row when it
        ''' instantiates the Sl# item template.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            ' Two static pieces surround one slot: whitespace, the serial number, whitespace.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    ")
            ' Slot 0 stays empty until the row is data-bound; the handler fills it then.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control20
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs on the row's DataBinding event. BindingContainer is the GridViewRow, which
        ''' implements IDataItemContainer, so the cast holds for controls inside a grid row.
        ''' </summary>
        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts across the whole data source, not the current page, so
            ' numbering continues from page to page. With PageSize 13, the first row of page 2
            ' shows 14.
            target.SetDataBoundString(0, Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' The item template body for the Sl# column; it holds only the index literal, so the cell
        ''' has no whitespace literals around it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As Control)
            Dim indexLiteral As DataBoundLiteralControl = Me.__BuildControl__control20()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(indexLiteral)
        End Sub

        ''' <summary>
        ''' Builds the Sl# column. Unlike every other column, it sets no item style, so its cells
        ''' get neither the PInfoTd class nor explicit alignment.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' With no extract method, the binding is one-way: the grid can show these values but
            ' cannot read them back from the template for an update.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
            field.HeaderText = "Sl#"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.Visible = True
            Return field
        End Function

        ''' <summary>
        ''' Builds the Req. Date label. Each row gets its own copy with the same ID, and the row's
        ''' naming container keeps the client IDs distinct.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied first, so properties set after it override the
            ' theme's values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCleReqDate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            Return ctrl
        End Function

        ''' <summary>
        ''' Me.Eval reads REQ_DATE from the data item at the top of the page's binding context,
        ''' which during row binding is this row's item. If REQ_DATE arrives as a string,
        ''' Convert.ToDateTime parses it with the current culture.
        ''' </summary>
        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' The format uses the current culture. hh is a 12-hour clock and only tt tells morning
            ' from afternoon, so 14:05:09 shows as 02:05:09 followed by that culture's PM
            ' designator.
            target.Text = Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("dd/MM/yyyy hh:mm:ss tt"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' The Req. Date template body: a whitespace literal, the label, and another whitespace
        ''' literal, in that order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            Dim dateLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            dateLabel = Me.__BuildControl__control23()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Item cells get left alignment and the PInfoTd class. Every data column after Sl# repeats
        ''' this same pair, so a style change has to be made in each column's helper.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the Req. Date column from its template, header text and the two style helpers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22), Nothing)
            field.HeaderText = "Req. Date"
            ' Each helper receives this field's own style object, so the settings apply to this
            ' column only.
            Me.__BuildControl__control24(field.HeaderStyle)
            Me.__BuildControl__control25(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds the Req. Dept. label, which gets its text from DPC_DESC during row binding.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCleReqDep"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control28
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the Req. Dept. cell from DPC_DESC for the current row.
        ''' </summary>
        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' Convert.ToString turns DBNull into an empty string, so a null column renders as an
            ' empty label rather than failing.
            target.Text = Convert.ToString(Me.Eval("DPC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As Control)
            Dim deptLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            deptLabel = Me.__BuildControl__control28()
            parser.AddParsedSubObject(deptLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the Req. Dept. column, the third cell of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27), Nothing)
            field.HeaderText = "Req. Dept."
            Me.__BuildControl__control29(field.HeaderStyle)
            Me.__BuildControl__control30(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds the Req. By. label, filled from USC_NAME when the row binds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblreqBy"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control33
            Return ctrl
        End Function

        ''' <summary>
        ''' Binds USC_NAME for the Req. By. column; a DBNull value shows as an empty label, just as
        ''' in the department column.
        ''' </summary>
        Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("USC_NAME"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As Control)
            Dim reqByLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            reqByLabel = Me.__BuildControl__control33()
            parser.AddParsedSubObject(reqByLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the Req. By. column, the fourth cell of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control32), Nothing)
            field.HeaderText = "Req. By."
            Me.__BuildControl__control34(field.HeaderStyle)
            Me.__BuildControl__control35(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds the label shown in the Location/Bed to clean column; it is filled from
        ''' LOCATIONTOCLEAN.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBdNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control38
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the location cell from LOCATIONTOCLEAN for the current row.
        ''' </summary>
        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("LOCATIONTOCLEAN"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As Control)
            Dim locationLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            locationLabel = Me.__BuildControl__control38()
            parser.AddParsedSubObject(locationLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the Location/Bed to clean column, the fifth cell of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control37), Nothing)
            field.HeaderText = "Location/Bed to clean"
            Me.__BuildControl__control39(field.HeaderStyle)
            Me.__BuildControl__control40(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds lblRemarks for the hidden Remarks column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRemarks"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43
            Return ctrl
        End Function

        ''' <summary>
        ''' Binds REQ_REMARKS into the hidden column's label, with the same text as the visible
        ''' Remarks column.
        ''' </summary>
        Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("REQ_REMARKS"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As Control)
            Dim remarksLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            remarksLabel = Me.__BuildControl__control43()
            parser.AddParsedSubObject(remarksLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the hidden Remarks column, which still occupies cell index 5.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control42), Nothing)
            field.HeaderText = "Remarks"
            ' This column is not displayed. The visible Remarks column binds the same REQ_REMARKS
            ' value.
            field.Visible = False
            Me.__BuildControl__control44(field.HeaderStyle)
            Me.__BuildControl__control45(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds lblRequestedBy for the Requested By column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRequestedBy"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control48
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the Requested By cell from USC_NAME for the current row.
        ''' </summary>
        Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("USC_NAME"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(ByVal __ctrl As Control)
            Dim requestedByLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            requestedByLabel = Me.__BuildControl__control48()
            parser.AddParsedSubObject(requestedByLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the Requested By column, the seventh cell of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control47), Nothing)
            field.HeaderText = "Requested By"
            Me.__BuildControl__control49(field.HeaderStyle)
            Me.__BuildControl__control50(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds the Priority label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPriority"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control53
            Return ctrl
        End Function

        ''' <summary>
        ''' PRIORITY is shown with no mapping. A numeric value renders as its current-culture
        ''' digits, and DBNull renders as empty.
        ''' </summary>
        Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("PRIORITY"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control52(ByVal __ctrl As Control)
            Dim priorityLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            priorityLabel = Me.__BuildControl__control53()
            parser.AddParsedSubObject(priorityLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control54(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the Priority column, the eighth cell of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control52), Nothing)
            field.HeaderText = "Priority"
            Me.__BuildControl__control54(field.HeaderStyle)
            Me.__BuildControl__control55(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds lblRequestedReason, which sits under the visible Remarks header.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRequestedReason"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control58
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the visible Remarks cell from REQ_REMARKS, the same column the hidden Remarks
        ''' label binds.
        ''' </summary>
        Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, IDataItemContainer)
            target.Text = Convert.ToString(Me.Eval("REQ_REMARKS"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control57(ByVal __ctrl As Control)
            Dim reasonLabel As Label
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            reasonLabel = Me.__BuildControl__control58()
            parser.AddParsedSubObject(reasonLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control59(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control60(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the visible Remarks column, the ninth cell of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control57), Nothing)
            field.HeaderText = "Remarks"
            Me.__BuildControl__control59(field.HeaderStyle)
            Me.__BuildControl__control60(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds the Cleaned and Hold buttons as plain HTML inside one literal rather than as
        ''' server controls, so the page raises no server click event for them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As DataBoundLiteralControl
            ' Eight static pieces alternate with seven bound slots: static 0, slot 0, static 1,
            ' slot 1, and so on up to slot 6 and static 7. Slots 0 to 2 fill data-date, data-time
            ' and data-a on the Cleaned button. Slots 3 to 5 fill the same attributes on the Hold
            ' button. Adding an attribute means changing both counts and renumbering every later
            ' piece and slot.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(8, 7)
            ctrl.TemplateControl = Me
            ' Piece 0 opens the Cleaned button up to its data-date attribute; slot 0 follows
            ' immediately, inside the single quotes.
            ctrl.SetStaticString(0, vbCrLf & "                                        <button data-date='")
            ctrl.SetStaticString(1, "'" & vbCrLf & "                                            data-time='")
            ctrl.SetStaticString(2, "'" & vbCrLf & "                                            data-a='")
            ' Each bound slot is written between the static pieces exactly as it is. Here every
            ' slot holds date text in a fixed format, so the attribute quotes close where the
            ' static pieces expect.
            ctrl.SetStaticString(3, "'" & vbCrLf & "                                            style=""margin-top: 2px; height: 24px;"" title=""Compltetion Of Pending Request""" & vbCrLf & "                                            class=""NewButton PButton"" id=""btnCleaned"" autofocus>" & vbCrLf & "                                            Cleaned</button>" & vbCrLf & "                                             <button data-date='")
            ' Piece 4 closes data-date on the Hold button and opens its data-time, matching piece
            ' 1 on the Cleaned button.
            ctrl.SetStaticString(4, "'" & vbCrLf & "                                            data-time='")
            ' Here data-a switches to double quotes, which piece 6 closes. The bound text holds
            ' only digits, slashes, a colon, spaces and AM or PM, so no quote inside it ends the
            ' attribute early.
            ctrl.SetStaticString(5, "'" & vbCrLf & "                                            data-a=""")
            ' Piece 6 ends with a space after the title, so slot 6 stays separated from the title
            ' attribute when it holds the disabled attribute.
            ctrl.SetStaticString(6, """" & vbCrLf & "                                                    style=""margin-top: 2px;margin-left: 5px; height: 24px;"" title=""Hold Request"" ")
            ' Piece 7 starts with a newline, so the class attribute is still separated from the
            ' title when slot 6 is empty.
            ctrl.SetStaticString(7, vbCrLf & "                                                    class=""NewButton HButton"" id=""btnHold"" autofocus>" & vbCrLf & "                                                    Hold</button>" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control63
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs once per row. It reads REQ_DATE six times and Status once, all from the same row
        ''' item, and writes the seven slots in order.
        ''' </summary>
        Public Sub __DataBind__control63(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' These attributes use the invariant culture, so "/" stays a slash and "tt" is always
            ' AM or PM, whatever the request culture. Their text has one fixed shape: 14:05
            ' becomes "02:05 PM". A DBNull REQ_DATE makes Convert.ToDateTime throw here and stops
            ' binding.
            target.SetDataBoundString(0, Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            ' hh maps hours to 1 to 12: 09:30 gives data-time "09:30 AM", and 00:15 gives "12:15
            ' AM".
            target.SetDataBoundString(1, Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("hh:mm tt", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            ' data-a is the data-date and data-time texts joined by one space, so 09:30 on a given
            ' day gives that day's dd/MM/yyyy text followed by " 09:30 AM".
            target.SetDataBoundString(2, Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            ' Slots 3 to 5 repeat the formats of slots 0 to 2, so both buttons of a row carry
            ' identical date and time attributes.
            target.SetDataBoundString(3, Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("hh:mm tt", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            ' Slot 6 lands inside the Hold button's opening tag, after its title attribute. A row
            ' whose Status is exactly "Hold" therefore gets a disabled Hold button, while its
            ' Cleaned button stays enabled. The comparison is case-sensitive, so any other Status,
            ' including empty text, leaves Hold enabled.
            target.SetDataBoundString(6, Convert.ToString(IIf(Me.Eval("Status").ToString() = "Hold", "disabled='disabled'", ""), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the per-row hidReqNo that holds the row's REQ_NO.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidReqNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control64
            Return ctrl
        End Function

        Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' Every row carries its own REQ_NO. The row's naming container gives each copy a
            ' distinct client name, so values from different rows do not collide on postback.
            target.Value = Convert.ToString(Me.Eval("REQ_NO"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the per-row hidClPlace, which gets the row's CLPLACE value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidClPlace"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control65
            Return ctrl
        End Function

        Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' The row's CLPLACE and Locno values sit beside REQ_NO in the same cell, so all three
            ' are found together through the Marked As cell.
            target.Value = Convert.ToString(Me.Eval("CLPLACE"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the per-row hidLocationBed, which gets the row's Locno value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidLocationBed"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control66
            Return ctrl
        End Function

        Public Sub __DataBinding__control66(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' Locno goes through the same Convert.ToString as the labels, so DBNull becomes an
            ' empty value rather than an error.
            target.Value = Convert.ToString(Me.Eval("Locno"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the per-row hidReqTime that holds the row's REQ_DATE in current-culture text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' The row's naming container scopes this ID, so it does not clash with the page-level
            ' hidReqTime field. FindControl on a grid row returns this copy. The page's hidReqTime
            ' member refers to the other one.
            ctrl.ID = "hidReqTime"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control67
            Return ctrl
        End Function

        Public Sub __DataBinding__control67(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As IDataItemContainer
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, IDataItemContainer)
            ' Unlike the button attributes, this format uses the current culture. The date
            ' separator and the AM/PM designator follow the culture set in InitializeCulture, so
            ' this value can differ in shape from data-a for the same row.
            target.Value = Convert.ToString(Convert.ToDateTime(Me.Eval("REQ_DATE")).ToString("dd/MM/yyyy hh:mm tt"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the Marked As cell: the button literal first, then four row-scoped hidden inputs
        ''' with whitespace literals between them. The button literal ends with its own whitespace,
        ''' so no separator sits before hidReqNo.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control62(ByVal __ctrl As Control)
            Dim buttonsLiteral As DataBoundLiteralControl = Me.__BuildControl__control63()
            Dim reqNoField, clPlaceField, locationBedField, reqTimeField As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(buttonsLiteral)
            reqNoField = Me.__BuildControl__control64()
            parser.AddParsedSubObject(reqNoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            clPlaceField = Me.__BuildControl__control65()
            parser.AddParsedSubObject(clPlaceField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            locationBedField = Me.__BuildControl__control66()
            parser.AddParsedSubObject(locationBedField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            reqTimeField = Me.__BuildControl__control67()
            parser.AddParsedSubObject(reqTimeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control68(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control69(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = "PInfoTd"
        End Sub

        ''' <summary>
        ''' Builds the Marked As column, the tenth and last cell of each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control62), Nothing)
            field.HeaderText = "Marked As"
            Me.__BuildControl__control68(field.HeaderStyle)
            Me.__BuildControl__control69(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Receives the grid's Columns collection directly, so these fields become declared columns
        ''' that persist across postbacks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As DataControlFieldCollection)
            ' Cells in each row follow the order fields are added here: Sl# 0, Req. Date 1, Req.
            ' Dept. 2, Req. By. 3, Location/Bed 4, hidden Remarks 5, Requested By 6, Priority 7,
            ' Remarks 8, Marked As 9. The hidden column still takes index 5, so reordering or
            ' removing a field shifts every index-based cell lookup after it.
            Dim slField As TemplateField = Me.__BuildControl__control18()
            __ctrl.Add(slField)
            Dim reqDateField As TemplateField = Me.__BuildControl__control21()
            __ctrl.Add(reqDateField)
            Dim reqDeptField As TemplateField = Me.__BuildControl__control26()
            __ctrl.Add(reqDeptField)
            Dim reqByField As TemplateField = Me.__BuildControl__control31()
            __ctrl.Add(reqByField)
            Dim locationField As TemplateField = Me.__BuildControl__control36()
            __ctrl.Add(locationField)
            Dim hiddenRemarksField As TemplateField = Me.__BuildControl__control41()
            __ctrl.Add(hiddenRemarksField)
            ' This binds USC_NAME, like the Req. By. column, so both columns show the same value.
            ' A change to the requester source has to touch both bindings.
            Dim requestedByField As TemplateField = Me.__BuildControl__control46()
            __ctrl.Add(requestedByField)
            Dim priorityField As TemplateField = Me.__BuildControl__control51()
            __ctrl.Add(priorityField)
            Dim remarksField As TemplateField = Me.__BuildControl__control56()
            __ctrl.Add(remarksField)
            Dim markedAsField As TemplateField = Me.__BuildControl__control61()
            __ctrl.Add(markedAsField)
        End Sub

        ''' <summary>
        ''' Builds grdPendingReqCle and stores it in the member first. The skin is applied before
        ''' any property is set, so the explicit settings below take precedence over the theme.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdPendingReqCle() As GridView
            Dim ctrl As GridView = New GridView()
            grdPendingReqCle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdPendingReqCle"
            ctrl.CssClass = "CommonTable"
            ' With CellSpacing 0, the table renders with border-collapse set to collapse in its
            ' style.
            ctrl.CellSpacing = 0
            ctrl.CellPadding = 4
            ' No DataSourceID is set here. If the grid is bound through DataSource, a pager click
            ' raises PageIndexChanging, which must be handled in code or the grid throws.
            ctrl.AllowPaging = True
            ' Only the fields added by the column builder appear. Data source columns that are not
            ' listed there are never shown.
            ctrl.AutoGenerateColumns = False
            ' 13 rows per page. The pager row appears only when the data fills more than one page.
            ctrl.PageSize = 13
            ctrl.GridLines = GridLines.None
            ' The grid spans the full width of divDisp, which itself sits inside the padded
            ' SummaryDiv.
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.Visible = True
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
            Me.__BuildControl__control12(ctrl.RowStyle)
            Me.__BuildControl__control13(ctrl.AlternatingRowStyle)
            Me.__BuildControl__control14(ctrl.HeaderStyle)
            Me.__BuildControl__control15(ctrl.PagerSettings)
            Me.__BuildControl__control16(ctrl.PagerStyle)
            Me.__BuildControl__control17(ctrl.Columns)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds btnSearch as an input of type button, so it does not submit the form on its own.
        ''' HtmlInputButton adds a postback script to its click only when a ServerClick handler is
        ''' attached.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btnSearch = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnSearch"
            ctrl.Name = "btnSearch"
            ctrl.Value = "Search[Alt+R]"
            ' The button is rendered but hidden, so it can only be triggered by client script, not
            ' by a visible click.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllablreqno() As HtmlGenericControl
            ' The label starts with only whitespace. Setting InnerText or InnerHtml replaces that
            ' child, which is how the request number gets shown.
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            ' The label is stored in lablreqno so code-behind can set its text.
            lablreqno = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lablreqno"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The page-level hidreqno belongs to the Cleaned dialog area and is a separate control
        ''' from the per-row hidReqNo, which sits in a different naming container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidreqno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidreqno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidreqno"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds txtEmpId, the Employee Name box of the Cleaned dialog.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmpId() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtEmpId = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtEmpId"
            ' MaxLength renders as the maxlength attribute and limits typing in the browser only.
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Employee Name")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Employee Name")
            ctrl.Name = "txtEmpId"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds hidEmployee, which sits right after txtEmpId in the dialog markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidEmployee() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidEmployee = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidEmployee"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds txtCleanedTime, the Completed Time box; numSlashOnly is a client function called
        ''' on each key press.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCleanedTime() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtCleanedTime = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtCleanedTime"
            ' Readonly inputs are still posted, unlike disabled ones, so the server receives
            ' whatever client script puts in this box.
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "numSlashOnly();")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Completed Time")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Completed Time")
            ctrl.Name = "txtCleanedTime"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds txtCleanedBy, a two-row text area with the Remarks title and placeholder; its
        ''' text posts back as Value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCleanedBy() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txtCleanedBy = ctrl
            ctrl.TemplateControl = Me
            ctrl.Rows = 2
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' maxlength is an HTML attribute applied by the browser. HtmlTextArea does not cut
            ' posted text to this length.
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "65")
            ctrl.ID = "txtCleanedBy"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Remarks")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Remarks")
            ctrl.Name = "txtCleanedBy"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds Div2, the title bar of the Hold dialog, whose content comes from a resource
        ''' slice.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv2() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Div2 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            ctrl.ID = "Div2"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "position:initial;margin-top: -2.1%; width: 100%; height:18px; margin-left: -3%;")
            Dim parser As IParserAccessor = ctrl
            ' This slice is second in the resource, between the head slice and the panel's first
            ' slice, although it renders much later. Offsets follow the resource layout, not
            ' render order.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23005, 347, True))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds txtHoldRemarks for the Hold dialog. The inline height of 32px sets the box's
        ''' visible size; the rows value of 10 matters only if that style is removed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtHoldRemarks() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txtHoldRemarks = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtHoldRemarks"
            ' The leading space in the class value makes no difference, because browsers split
            ' class lists on whitespace.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", " Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Rows = 10
            ' The 500-character limit is likewise applied only by the browser. The posted value
            ' reaches the server at whatever length was sent.
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin: 1px; width: 90%;height:32px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds txtHoldEmployee, the Hold dialog's Employee Name box, with the same 100-character
        ''' browser limit as txtEmpId.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtHoldEmployee() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtHoldEmployee = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtHoldEmployee"
            ctrl.MaxLength = 100
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Employee Name")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Employee Name")
            ctrl.Name = "txtHoldEmployee"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin: 1px;width: 90%;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds lblHolreqno, which starts with only whitespace, like lablreqno; setting its inner
        ''' text or HTML replaces that.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblHolreqno() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblHolreqno = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblHolreqno"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; color:black;width:100%;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' btnHoldSave is the only WebControls Button on the page. Because it sits inside the
        ''' panel, its postback also refreshes the panel in Conditional mode.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnHoldSave() As Button
            Dim ctrl As Button = New Button()
            btnHoldSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnHoldSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 70px;")
            ctrl.Text = "Save"
            ' With submit behavior off, this renders as a plain button whose click calls
            ' __doPostBack, so pressing Enter in a text box does not submit through it. Inside the
            ' panel, its postback is asynchronous.
            ctrl.UseSubmitBehavior = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the panel contents in order: the hidden state fields, the grid, the hidden search
        ''' button, the Cleaned dialog fields (request label, employee, time, remarks), and then the
        ''' Hold dialog fields (title, remarks, employee, request label, Save). The markup around
        ''' each control comes from consecutive resource slices, so moving a control means moving
        ''' the slices around it too.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim heightField As HtmlInputHidden
            Dim reqNoLabel As HtmlGenericControl
            Dim reqNoField As HtmlInputHidden
            Dim empIdBox As HtmlInputText
            Dim employeeField As HtmlInputHidden
            Dim cleanedTimeBox As HtmlInputText
            Dim cleanedByBox As HtmlTextArea
            Dim holdTitle As HtmlGenericControl
            Dim holdRemarksBox As HtmlTextArea
            Dim holdEmployeeBox As HtmlInputText
            Dim holdReqNoLabel As HtmlGenericControl
            Dim clPlaceField As HtmlInputHidden
            Dim holdSaveButton As Button
            Dim clPlNoField, dateField, cdateField, flagField, reqTimeField As HtmlInputHidden
            Dim pendingGrid As GridView
            Dim searchButton As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            ' This slice must stay directly before the hidden fields. The slices that follow
            ' continue from offset 24123 only because the lengths in between are unchanged.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23352, 771, True))
            ' The seven page-level hidden fields go in right after that slice, each followed by a
            ' whitespace literal; the order here is the order in which they render.
            heightField = Me.__BuildControlhidHeight()
            parser.AddParsedSubObject(heightField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            clPlaceField = Me.__BuildControlhidClPlaceMain()
            parser.AddParsedSubObject(clPlaceField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            clPlNoField = Me.__BuildControlhidClPlNoMain()
            parser.AddParsedSubObject(clPlNoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            dateField = Me.__BuildControlhidDate()
            parser.AddParsedSubObject(dateField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   "))
            cdateField = Me.__BuildControlhidCdate()
            parser.AddParsedSubObject(cdateField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            flagField = Me.__BuildControlhidFlag()
            parser.AddParsedSubObject(flagField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            reqTimeField = Me.__BuildControlhidReqTime()
            parser.AddParsedSubObject(reqTimeField)
            ' SummaryDiv and divDisp wrap the grid. Their box-sizing keeps padding inside the 100%
            ' width, so the grid does not overflow the panel.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                <div id=""SummaryDiv"" style=""margin-top: 37px; width: 100%; padding: 3px !important; box-sizing: border-box;"">" & vbCrLf & "                    <div id=""divDisp"" style=""height: 100%; width: 100%; box-sizing: border-box;"">" & vbCrLf & "                        "))
            ' The grid goes inside divDisp, which the preceding literal opened.
            pendingGrid = Me.__BuildControlgrdPendingReqCle()
            parser.AddParsedSubObject(pendingGrid)
            ' This literal closes divDisp; SummaryDiv is still open when it ends.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    "))
            ' The hidden search button sits after divDisp, still inside the markup that follows
            ' the grid.
            searchButton = Me.__BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            ' The slice at 24123, 514 long, ends at 24637, which is exactly where the slice after
            ' lablreqno and hidreqno begins.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24123, 514, True))
            reqNoLabel = Me.__BuildControllablreqno()
            parser.AddParsedSubObject(reqNoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            reqNoField = Me.__BuildControlhidreqno()
            parser.AddParsedSubObject(reqNoField)
            ' 24637 + 296 = 24933, the start of the slice that follows txtEmpId and hidEmployee.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24637, 296, True))
            empIdBox = Me.__BuildControltxtEmpId()
            parser.AddParsedSubObject(empIdBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            employeeField = Me.__BuildControlhidEmployee()
            parser.AddParsedSubObject(employeeField)
            ' 24933 + 287 = 25220, the start of the slice after txtCleanedTime.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24933, 287, True))
            cleanedTimeBox = Me.__BuildControltxtCleanedTime()
            parser.AddParsedSubObject(cleanedTimeBox)
            ' 25220 + 330 = 25550, the start of the slice after txtCleanedBy.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25220, 330, True))
            cleanedByBox = Me.__BuildControltxtCleanedBy()
            parser.AddParsedSubObject(cleanedByBox)
            ' 25550 + 730 = 26280, the start of the slice after Div2.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25550, 730, True))
            holdTitle = Me.__BuildControlDiv2()
            parser.AddParsedSubObject(holdTitle)
            ' 26280 + 351 = 26631, the start of the slice after txtHoldRemarks.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26280, 351, True))
            holdRemarksBox = Me.__BuildControltxtHoldRemarks()
            parser.AddParsedSubObject(holdRemarksBox)
            ' 26631 + 295 = 26926, the start of the slice after txtHoldEmployee.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26631, 295, True))
            holdEmployeeBox = Me.__BuildControltxtHoldEmployee()
            parser.AddParsedSubObject(holdEmployeeBox)
            ' 26926 + 329 = 27255, the start of the slice after lblHolreqno.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26926, 329, True))
            holdReqNoLabel = Me.__BuildControllblHolreqno()
            parser.AddParsedSubObject(holdReqNoLabel)
            ' 27255 + 570 = 27825, the start of the final slice after btnHoldSave.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27255, 570, True))
            holdSaveButton = Me.__BuildControlbtnHoldSave()
            parser.AddParsedSubObject(holdSaveButton)
            ' The last slice ends at 27825 + 302 = 28127, the highest offset this page reads from
            ' the resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27825, 302, True))
        End Sub

        ''' <summary>
        ''' Builds the single UpdatePanel. Its content is built from the template whenever the panel
        ''' creates its contents, not when this method runs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            UpdatePanel1 = ctrl
            ' The hidden state fields, the grid and both dialogs all live in this template, so
            ' they are replaced together whenever the panel refreshes.
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            ctrl.ID = "UpdatePanel1"
            ' Conditional mode refreshes the panel only for postbacks from controls inside it,
            ' from its triggers, or from an explicit Update() call. A postback from elsewhere
            ' leaves the grid and both dialogs as last rendered.
            ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the server form. The ScriptManager must sit inside a server form, and here it is
        ''' added first, ahead of the progress control and the panel.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            ' The form is stored in the form1 member before its children are added.
            form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManagerCtrl As ScriptManager
            Dim progressCtrl As UpdateProgress
            Dim panelCtrl As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            scriptManagerCtrl = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            progressCtrl = Me.__BuildControlUpdateProgess1()
            parser.AddParsedSubObject(progressCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       " & vbCrLf & "        "))
            panelCtrl = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panelCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the whole page: the doctype and html literal, the head, the body and form, and
        ''' the closing tags, added to the page in render order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As hk_pendingcleaningrequest_aspx)
            ' Culture is set before any control is built, so the CurrentCulture used by the
            ' bindings already reflects it.
            Me.InitializeCulture()
            Dim headCtrl As HtmlHead
            Dim formCtrl As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            ' The XHTML Transitional doctype sets the browser's rendering mode, which the
            ' stylesheets' sizes and margins rely on.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            ' The head is built after the opening html literal and before the body, so it renders
            ' in its proper place in the document.
            headCtrl = Me.__BuildControl__control2()
            parser.AddParsedSubObject(headCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            ' The form holds everything interactive; the body literals around it carry no server
            ' controls.
            formCtrl = Me.__BuildControlform1()
            parser.AddParsedSubObject(formCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, then the resource pointer, then the control tree. The
            ' tree depends on both steps before it.
            MyBase.FrameworkInitialize()
            ' This must run before the tree is built, because every
            ' CreateResourceBasedLiteralControl call below reads from this resource by offset and
            ' length.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' The tree is built here, after the resource pointer is set and before the file
            ' dependencies are attached.
            Me.__BuildControlTree(Me)
            ' Attaches the dependency list that the first constructor run prepared; every instance
            ' reuses that same shared object.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' This marks the request for validation. Later reads of the form, query string or
            ' cookies throw HttpRequestValidationException on markup-like input, including text
            ' posted from the remarks boxes.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This constant identifies the page type and feeds view state validation. Changing it
            ' can cause view state posted from an earlier render to be rejected.
            Return -1595458624
        End Function

        ''' <summary>
        ''' Hands the request straight to Page.ProcessRequest, which runs the full page lifecycle on
        ''' this instance, including FrameworkInitialize.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
