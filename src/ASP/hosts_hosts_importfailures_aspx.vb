' Builds the page that reports the result of a host import. The page has a head with stylesheets,
' scripts and a render-time style block. It then has a form holding script and Ajax managers and a
' panel with a title, a summary sentence built from the Failures and Successes query values, a
' paged and sortable grid of Date, Table and Description columns, and a Continue link.
' FrameworkInitialize drives the build: it points the page at a string resource read by the first
' constructor, then __BuildControlTree calls each builder in document order, nesting children
' through AddParsedSubObject. Each builder hands its control to a tracing wrapper, and that
' wrapper does nothing unless a helper type can be found by reflection. The Shared fields are
' filled by the first instance, guarded by __initialized, and reused by later ones.
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class hosts_hosts_importfailures_aspx
        Inherits Global.hosts_hosts_importfailures
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Tells New whether the shared resource and dependency fields are already filled, so that
        ''' work is skipped for every instance after the first.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the resource passed to SetStringResourcePointer in FrameworkInitialize;
        ''' __Render__control7 writes slices of it by byte offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the .aspx and .aspx.vb paths, added to each request's dependencies in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once, when the type initializes; it stays Nothing if the tracing helper type
        ''' cannot be loaded, and then __PageInspector_SetTraceData returns without doing anything.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        ''' <summary>
        ''' The begin and end helpers are looked up the same way; the render delegates call them in
        ''' pairs around each chunk they write.
        ''' </summary>
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set before the one-time setup so that each instance reports this page's path.
            Me.AppRelativeVirtualPath = "~/hosts/hosts/importfailures.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' In VB, New String(1) has an upper bound of 1, so it creates two slots, indices 0
                ' and 1, one for each path below.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/hosts/hosts/importfailures.aspx"
                dependencies(1) = "~/hosts/hosts/importfailures.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set last, so a failure in the reads above leaves the flag False and the next
                ' instance tries again.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds: 30,000,000 s / 86,400 is about 347 days. This stops the
            ' request from being cut off for running too long.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of page events such as Page_Load, so
        ''' handlers only run if they are attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            ' First child of the page: the doctype and the opening html tag, written out exactly
            ' as given, including the leading blank lines.
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 213, 68, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            Dim helper As MethodInfo
            ' The Boolean arguments are throwOnError = False and ignoreCase = False, so a missing
            ' assembly or type yields Nothing instead of an exception.
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod matches a public method by exact name and returns Nothing if there is
                ' none.
                helper = helperType.GetMethod(helperName)
            Else
                helper = Nothing
            End If
            Return helper
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The Nothing target calls the helper as a Shared method; the array elements
                ' become its arguments in order.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                ' The end call takes only the writer, closing the span opened by the matching
                ' begin call.
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            ' HtmlLink resolves the leading "~" against the application root when it renders.
            link.Href = "~/App_Themes/stylesheet-8000.css"
            ' HtmlLink has no typed properties for rel and type, so they are set as raw
            ' attributes.
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 317, 81, False})
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            ' Added to the head after the first stylesheet, so its rules come later in the
            ' cascade.
            link.Href = "~/App_Themes/Menu.Metro.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 400, 76, False})
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            ' Plain literal text: the root-absolute script paths are written as they are and are
            ' not adjusted for the application's virtual directory.
            Dim literal As New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8000.min.js""></script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 476, 167, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlTitle
            ' The title element gets no text in this class.
            Dim title As New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 643, 15, False})
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As WebControls.Literal
            Dim literal As New WebControls.Literal()
            ' The page's litHead field is assigned here, so page code can set the literal's Text
            ' before render.
            litHead = literal
            literal.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 660, 43, False})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As RadCodeBlock
            Dim codeBlock As New RadCodeBlock()
            ' The code block has no parsed children; its output comes entirely from the delegate,
            ' which runs at render time so the skin URL is resolved per request.
            codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control7))
            Me.__PageInspector_SetTraceData(New Object() {codeBlock, Nothing, 705, 980, False})
            Return codeBlock
        End Function

        Private Sub __Render__control7(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 742, 349, True})
            ' Writes the first 198 bytes of the shared string resource, which is the style block
            ' up to the sprite URL.
            Me.WriteUTF8ResourceString(__w, 0, 198, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 1091, 131, False})
            ' Resolves the URL of the Metro skin's action sprite embedded with RadGrid. It is
            ' written between the two resource slices, so it lands inside the style block.
            __w.Write(Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 1222, 440, True})
            ' Continues at offset 198, exactly where the first chunk ended, for 294 more bytes
            ' (198 to 492). Both offsets must stay contiguous with the resource read in New.
            Me.WriteUTF8ResourceString(__w, 198, 294, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' Children are added in this order: two stylesheets, scripts, title, litHead and the
            ' style code block. The order of the calls below is the order they appear in the head.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControllitHead())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 281, 1413, False})
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            ' Opens the body tag; the matching close is written by __BuildControl__control43.
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1694, 14, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1740, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As RadScriptManager
            Dim scriptManager As New RadScriptManager()
            RadScriptManager1 = scriptManager
            scriptManager.ID = "RadScriptManager1"
            ' AsyncPostBackTimeout is in seconds: 3600 gives partial postbacks up to one hour.
            scriptManager.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {scriptManager, Nothing, 1746, 119, False})
            Return scriptManager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1865, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As AjaxUpdatedControl
            Dim updatedControl As New AjaxUpdatedControl()
            ' RadGrid1 is both the trigger and the target. A postback from the grid, such as
            ' paging or sorting, refreshes only the grid's markup.
            updatedControl.ControlID = "RadGrid1"
            Return updatedControl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As AjaxUpdatedControlsCollection)
            Dim updatedControl As AjaxUpdatedControl = Me.__BuildControl__control14()
            __ctrl.Add(updatedControl)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As AjaxSetting
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "RadGrid1"
            ' Fills the setting's UpdatedControls before the setting is added to the manager.
            Me.__BuildControl__control13(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As AjaxSettingsCollection)
            Dim setting As AjaxSetting = Me.__BuildControl__control12()
            __ctrl.Add(setting)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As RadAjaxManager
            Dim ajaxManager As New RadAjaxManager()
            RadAjaxManager1 = ajaxManager
            ' The style-sheet theme is applied first, so the explicit values set after it take
            ' precedence over any skin values.
            ajaxManager.ApplyStyleSheetSkin(Me)
            ajaxManager.ID = "RadAjaxManager1"
            ' Passed as an untyped string attribute, not as a typed property.
            DirectCast(ajaxManager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__BuildControl__control11(ajaxManager.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {ajaxManager, Nothing, 1871, 408, False})
            Return ajaxManager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            ' Opens outerPageContainer outside MainPanel; __BuildControl__control42, added to the
            ' form after MainPanel, closes it.
            Dim literal As New LiteralControl(vbCrLf & "     <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2279, 73, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            ' Opens three divs inside MainPanel: innerPageContainer, paddingContainer and title.
            ' __BuildControl__control17 closes title, and __BuildControl__control41 closes the
            ' other two along with the margin div from __BuildControl__control39. Edits to these
            ' literals must keep that count balanced.
            Dim literal As New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "         <div class=""title"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2452, 189, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As WebControls.Image
            Dim image As New WebControls.Image()
            Image2 = image
            ' Skin applied before the properties below, which override it.
            image.ApplyStyleSheetSkin(Me)
            image.ID = "Image2"
            image.ImageUrl = "~/images/black-hosts-16.png"
            ' Baseline alignment keeps the 16-pixel icon in line with the title text that follows
            ' it.
            image.ImageAlign = WebControls.ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 2641, 101, False})
            Return image
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            ' The leading &nbsp; separates the icon from the caption, and the closing tag ends the
            ' title div opened in __BuildControl__control16.
            Dim literal As New LiteralControl("&nbsp;Import Errors Encountered</div> " & vbCrLf & "    <div class=""line"" style=""width: 250px;""></div>  " & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2742, 102, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As RadCodeBlock
            Dim codeBlock As New RadCodeBlock()
            RadCodeBlock1 = codeBlock
            codeBlock.ID = "RadCodeBlock1"
            ' Rendering is deferred to the delegate, so Request is read at render time, not while
            ' the tree is built.
            codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderRadCodeBlock1))
            Me.__PageInspector_SetTraceData(New Object() {codeBlock, Nothing, 2844, 482, False})
            Return codeBlock
        End Function

        Private Sub __RenderRadCodeBlock1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 2900, 104, True})
            ' Writes the opening of a one-cell table; the sentence inside it is assembled from
            ' five writes, each with its own begin and end trace.
            __w.Write(vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "      <tr>" & vbCrLf & "        <td>Please note that '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 3004, 37, False})
            ' HtmlEncode turns markup characters into entities, so a value like <b> is shown as
            ' the text &lt;b&gt;. For ?Failures=3&Successes=40 the sentence reads: Please note
            ' that '3' errors were encountered during the import, and '40' successful records were
            ' added. A missing key gives Nothing, which encodes to Nothing and writes nothing,
            ' leaving empty quotes.
            __w.Write(HttpUtility.HtmlEncode(Request.QueryString("Failures")))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 3041, 50, True})
            __w.Write("' errors were encountered during the import, and '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 3091, 37, False})
            ' Encoded the same way as Failures; because request validation is on, this read is
            ' subject to that check.
            __w.Write(HttpUtility.HtmlEncode(Request.QueryString("Successes")))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/hosts/hosts/importfailures.aspx", 3128, 175, True})
            ' Closes the cell, row and table opened at the start of this delegate.
            __w.Write("' successful records were added. <br /><br />" & vbCrLf & "        To review the errors, please see the table below for detail.<br /><br /><br /></td>" & vbCrLf & "      </tr>" & vbCrLf & "      </table>" & vbCrLf & "      ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "     ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3326, 7, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As DataBoundLiteralControl
            ' One static and one data-bound slot. Only data-bound slot 0 is filled, in the
            ' DataBinding handler.
            Dim boundLiteral As New DataBoundLiteralControl(1, 1)
            boundLiteral.TemplateControl = Me
            ' The handler runs each time a grid row binds, so each cell shows its own row's value.
            AddHandler boundLiteral.DataBinding, AddressOf Me.__DataBind__control23
            Me.__PageInspector_SetTraceData(New Object() {boundLiteral, Nothing, 3812, 47, False})
            Return boundLiteral
        End Function

        Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' Eval reads ImportDate from the current row's data item. HtmlEncode converts the
            ' value to text, then encodes it for output.
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Me.Eval("ImportDate")))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            ' Template build method. The grid calls it for each item cell, and it adds a fresh
            ' bound literal to that cell's container.
            Dim boundLiteral As DataBoundLiteralControl = Me.__BuildControl__control23()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(boundLiteral)
        End Sub

        ''' <summary>
        ''' Left empty, so the Date column keeps the default item style.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As WebControls.TableItemStyle)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            ' The Nothing second argument means there is no method to pull values back out of the
            ' template, so the column is for display only.
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22), Nothing)
            ' DataField, UniqueName and SortExpression all use ImportDate, so clicking the Date
            ' header sorts by that field.
            column.DataField = "ImportDate"
            column.UniqueName = "ImportDate"
            column.SortExpression = "ImportDate"
            column.HeaderText = "Date"
            ' Marks the column's values as DateTime rather than text.
            column.DataType = GetType(DateTime)
            Me.__BuildControl__control24(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As DataBoundLiteralControl
            Dim boundLiteral As New DataBoundLiteralControl(1, 1)
            boundLiteral.TemplateControl = Me
            AddHandler boundLiteral.DataBinding, AddressOf Me.__DataBind__control27
            Me.__PageInspector_SetTraceData(New Object() {boundLiteral, Nothing, 4128, 48, False})
            Return boundLiteral
        End Function

        Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' Same pattern as the Date column: the row's ImportTable value is encoded into slot 0.
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Me.Eval("ImportTable")))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As Control)
            Dim boundLiteral As DataBoundLiteralControl = Me.__BuildControl__control27()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(boundLiteral)
        End Sub

        ''' <summary>
        ''' Left empty, so the Table column keeps the default item style.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As WebControls.TableItemStyle)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            ' Display-only template for the Table column, built the same way as the Date column.
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control26), Nothing)
            column.DataField = "ImportTable"
            column.UniqueName = "ImportTable"
            column.SortExpression = "ImportTable"
            column.HeaderText = "Table"
            column.DataType = GetType(String)
            Me.__BuildControl__control28(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As DataBoundLiteralControl
            Dim boundLiteral As New DataBoundLiteralControl(1, 1)
            boundLiteral.TemplateControl = Me
            AddHandler boundLiteral.DataBinding, AddressOf Me.__DataBind__control31
            Me.__PageInspector_SetTraceData(New Object() {boundLiteral, Nothing, 4451, 48, False})
            Return boundLiteral
        End Function

        Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' Encodes the row's Description value into the cell; markup in descriptions is shown
            ' as text.
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(Me.Eval("Description")))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Control)
            Dim boundLiteral As DataBoundLiteralControl = Me.__BuildControl__control31()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(boundLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As WebControls.TableItemStyle)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            ' Display-only template for the Description column.
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control30), Nothing)
            column.DataField = "Description"
            column.UniqueName = "Description"
            column.SortExpression = "Description"
            column.HeaderText = "Description"
            column.DataType = GetType(String)
            Me.__BuildControl__control32(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As GridColumnCollection)
            ' Columns are added in Date, Table, Description order, which is their initial
            ' left-to-right order in the grid.
            Dim dateColumn As GridTemplateColumn = Me.__BuildControl__control21()
            __ctrl.Add(dateColumn)
            Dim tableColumn As GridTemplateColumn = Me.__BuildControl__control25()
            __ctrl.Add(tableColumn)
            Dim descriptionColumn As GridTemplateColumn = Me.__BuildControl__control29()
            __ctrl.Add(descriptionColumn)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As GridTableView)
            ' Filtering is off, so no filter row is rendered, even though the filter menu is
            ' configured below.
            __ctrl.AllowFilteringByColumn = False
            ' Advanced pager mode shows page-number links together with a page-size control.
            __ctrl.PagerStyle.Mode = GridPagerMode.Advanced
            Me.__BuildControl__control20(__ctrl.Columns)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As GridGroupingSettings)
            ' Grouping compares values without regard to case.
            __ctrl.CaseSensitive = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As GridSelecting)
            ' Rows cannot be selected; clicks only get the hover style enabled below.
            __ctrl.AllowRowSelect = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(ByVal __ctrl As GridResizing)
            ' Columns can be resized and fitted to content, but rows cannot. Because
            ' ResizeGridOnColumnResize is False, widening one column does not change the grid's
            ' total width.
            __ctrl.AllowResizeToFit = True
            __ctrl.AllowColumnResize = True
            __ctrl.AllowRowResize = False
            __ctrl.ResizeGridOnColumnResize = False
            __ctrl.ClipCellContentOnResize = False
            __ctrl.EnableRealTimeResize = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As GridClientSettings)
            __ctrl.AllowColumnsReorder = True
            ' With client reordering off, a column drag is applied on the server by postback,
            ' which the Ajax setting on RadGrid1 turns into a grid-only refresh.
            __ctrl.ReorderColumnsOnClient = False
            __ctrl.ColumnsReorderMethod = GridClientSettings.GridColumnsReorderMethod.Reorder
            __ctrl.EnableRowHoverStyle = True
            ' Nested settings are filled after the flags above on the same ClientSettings object.
            Me.__BuildControl__control35(__ctrl.Selecting)
            Me.__BuildControl__control36(__ctrl.Resizing)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As AnimationSettings)
            __ctrl.Type = AnimationType.OutQuint
            ' The filter menu collapses over 200 milliseconds with an OutQuint easing curve.
            __ctrl.Duration = 200
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As GridFilterMenu)
            ' Gives the filter menu the same Metro skin as the grid.
            __ctrl.Skin = "Metro"
            __ctrl.EnableTheming = True
            Me.__BuildControl__control38(__ctrl.CollapseAnimation)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadGrid1() As RadGrid
            Dim grid As New RadGrid()
            RadGrid1 = grid
            ' Skin from the style-sheet theme comes first; the explicit settings below override
            ' it.
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "RadGrid1"
            grid.AllowPaging = True
            grid.AllowSorting = True
            grid.ShowStatusBar = True
            grid.Skin = "Metro"
            ' Only the three template columns built in __BuildControl__control20 are shown; fields
            ' of the data source are not turned into columns automatically.
            grid.AutoGenerateColumns = False
            ' A separate untyped attribute, distinct from the AllowColumnResize flag in
            ' ClientSettings.Resizing.
            DirectCast(grid, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
            ' With ten rows per page, 25 failures fill three pages: 10, 10 and 5.
            grid.PageSize = 10
            ' The master table view is configured before the grouping, client and filter menu
            ' settings; each is a separate object on the grid.
            Me.__BuildControl__control19(grid.MasterTableView)
            Me.__BuildControl__control33(grid.GroupingSettings)
            Me.__BuildControl__control34(grid.ClientSettings)
            Me.__BuildControl__control37(grid.FilterMenu)
            Me.__PageInspector_SetTraceData(New Object() {grid, Nothing, 3333, 1930, False})
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As LiteralControl
            ' Opens the margin div around the Continue link; __BuildControl__control41 closes it.
            Dim literal As New LiteralControl(vbCrLf & "    <div style=""margin-top: 8px;"">" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5263, 42, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As LiteralControl
            Dim literal As New LiteralControl("Continue")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5399, 8, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlContinueButton() As WebControls.LinkButton
            ' Renders as an anchor whose click posts back through script.
            Dim button As New WebControls.LinkButton()
            ContinueButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ContinueButton"
            button.CssClass = "stLink"
            ' With CausesValidation False, clicking Continue posts back without running any
            ' validators on the page.
            button.CausesValidation = False
            Dim caption As LiteralControl = Me.__BuildControl__control40()
            Dim parser As IParserAccessor = button
            ' The "Continue" literal becomes the link's only child, so it is the link text.
            parser.AddParsedSubObject(caption)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 5305, 119, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "            </div>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5424, 54, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As RadAjaxPanel
            ' Controls inside the Ajax panel post back as Ajax requests that refresh only the
            ' panel.
            Dim panel As New RadAjaxPanel()
            MainPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MainPanel"
            ' Width and height are both set to 100 percent of the containing element.
            panel.Width = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
            panel.Height = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
            panel.CssClass = "mainPanel"
            Dim parser As IParserAccessor = panel
            ' These children make up everything inside the panel, in render order: the container
            ' divs, the icon, the caption, the summary, the grid and the Continue link, followed
            ' by the closing tags.
            parser.AddParsedSubObject(Me.__BuildControl__control16())
            parser.AddParsedSubObject(Me.__BuildControlImage2())
            parser.AddParsedSubObject(Me.__BuildControl__control17())
            parser.AddParsedSubObject(Me.__BuildControlRadCodeBlock1())
            parser.AddParsedSubObject(Me.__BuildControl__control18())
            parser.AddParsedSubObject(Me.__BuildControlRadGrid1())
            parser.AddParsedSubObject(Me.__BuildControl__control39())
            parser.AddParsedSubObject(Me.__BuildControlContinueButton())
            parser.AddParsedSubObject(Me.__BuildControl__control41())
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 2352, 3149, False})
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5501, 18, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            ' The form wraps everything after the body tag; the script manager must be added
            ' before any Ajax control that depends on it.
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(Me.__BuildControl__control9())
            ' Added before RadAjaxManager1 and MainPanel, matching the order the Ajax controls
            ' expect.
            parser.AddParsedSubObject(Me.__BuildControlRadScriptManager1())
            parser.AddParsedSubObject(Me.__BuildControl__control10())
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(Me.__BuildControl__control15())
            parser.AddParsedSubObject(Me.__BuildControlMainPanel())
            parser.AddParsedSubObject(Me.__BuildControl__control42())
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 1708, 3818, False})
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As LiteralControl
            ' Closes the body and html tags opened in __BuildControl__control8 and
            ' __BuildControl__control2.
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5526, 20, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As hosts_hosts_importfailures_aspx)
            ' Encrypts the view state on every request; it is set before any child control exists.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            ' Runs before any control is created, so any culture set there is in place for the
            ' whole build.
            Me.InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            ' The five top-level children go in document order: doctype, head, body opening, form,
            ' closing tags.
            parser.AddParsedSubObject(Me.__BuildControl__control2())
            parser.AddParsedSubObject(Me.__BuildControlHead1())
            parser.AddParsedSubObject(Me.__BuildControl__control8())
            parser.AddParsedSubObject(Me.__BuildControlform1())
            parser.AddParsedSubObject(Me.__BuildControl__control43())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Points at the shared resource before the tree is built, so WriteUTF8ResourceString
            ' has its source when __Render__control7 runs.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Adds the .aspx and .aspx.vb paths to this request's file dependencies.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation. Later reads of form, query string or cookie values that
            ' look like markup raise HttpRequestValidationException, including the Failures and
            ' Successes reads in __RenderRadCodeBlock1.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1784862101
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Delegates to the base page, which runs the full lifecycle, including
            ' FrameworkInitialize above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
