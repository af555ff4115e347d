Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Builds the control tree for the DiscountVoucherSearch page. The head holds stylesheets and
    ''' script text that echoes the Mode request value. The form holds an UpdatePanel with the
    ''' search fields and a Repeater that writes one table row per result. Implementing
    ''' IRequiresSessionState gives the request read-write session state, so values such as the
    ''' HoCode that Session_Start stores are available to the page.
    ''' </summary>
    Public Class ip_discountvouchersearch_aspx
        Inherits Global.IP_DiscountVoucherSearch
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These three fields are shared by every instance of the page. The first constructor fills
        ''' them, and later requests reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource. Every offset and length pair passed to
        ''' WriteUTF8ResourceString and CreateResourceBasedLiteralControl below indexes into it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' The wrapped list of the .aspx and .aspx.vb paths, which FrameworkInitialize adds to each
        ''' instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/IP/DiscountVoucherSearch.aspx"
            ' Only the first instance reads the resource and builds the dependency list. The flag
            ' is set last, after both shared fields are filled.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/IP/DiscountVoucherSearch.aspx"
                ' ASP.NET watches both listed files, so a change to either the markup or its code
                ' file makes it load the page anew.
                dependencies(1) = "~/IP/DiscountVoucherSearch.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' False turns off name-based event wiring. Handlers in the base page reach page events
        ''' only through Handles or AddHandler, so a method merely named Page_Load would not run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlMeta
            Dim meta As New HtmlMeta()
            ' Fixes the mobile viewport at device width, with zoom disabled.
            meta.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
            meta.Name = "viewport"
            Return meta
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            ' The page lives under /IP/, so ../ makes these hrefs resolve from the site root.
            link.Href = "../css/EMRStyle.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' The head's children are added in a fixed order, and __RenderHead1 renders them by
            ' index: 0 meta, 1 title, 2 and 3 the EMR stylesheets, 4 the jQuery UI stylesheet, 5
            ' the pagination stylesheet. Inserting or reordering a child here shifts every index
            ' after it.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim meta As HtmlMeta = Me.__BuildControl__control2()
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(meta)
            Dim title As HtmlTitle = Me.__BuildControl__control3()
            parser.AddParsedSubObject(title)
            Dim styleLink As HtmlLink = Me.__BuildControl__control4()
            parser.AddParsedSubObject(styleLink)
            Dim recordLink As HtmlLink = Me.__BuildControl__control5()
            parser.AddParsedSubObject(recordLink)
            Dim jqueryUiLink As HtmlLink = Me.__BuildControl__control6()
            parser.AddParsedSubObject(jqueryUiLink)
            Dim paginationLink As HtmlLink = Me.__BuildControl__control7()
            parser.AddParsedSubObject(paginationLink)
            ' This delegate replaces the head's own child rendering. The script text around the
            ' links therefore reaches the output only through __RenderHead1.
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
            Return head
        End Function

        ''' <summary>
        ''' Writes the head as children interleaved with slices of the string resource. The slices
        ''' follow one another with no gap: 0+349=349, 349+284=633, 633+818=1451, 1451+624=2075, and
        ''' 2075+4161 ends at 6236, where the repeater header's slice begins. Any change to the
        ''' resource text must keep every pair in step.
        ''' </summary>
        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            ' The first slice goes out after the meta, the title and both EMR stylesheets, and
            ' before the jQuery UI link.
            Me.WriteUTF8ResourceString(__w, 0, 349, True)
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 349, 284, True)
            parameterContainer.Controls(5).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 633, 818, True)
            ' Request("Mode") looks in the query string, form, cookies and server variables, in
            ' that order. JavaScriptStringEncode escapes quotes, backslashes and control
            ' characters so the value stays inside the surrounding JavaScript string literal. A
            ' missing Mode writes an empty string.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Mode")))
            Me.WriteUTF8ResourceString(__w, 1451, 624, True)
            ' The same Mode value is written a second time, further into the script. Both writes
            ' sit between fixed slices, so moving either one means changing the offsets around it.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Mode")))
            Me.WriteUTF8ResourceString(__w, 2075, 4161, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ' An UpdatePanel needs a ScriptManager that comes before it in the control tree. That
            ' is why the form adds this control ahead of updatepanel1.
            ScriptManager1 = manager
            manager.TemplateControl = Me
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtfrom() As TextBox
            Dim box As New TextBox()
            txtfrom = box
            box.TemplateControl = Me
            ' Any StyleSheetTheme skin is applied before the ID and attributes below are set, so
            ' values set here take precedence over the skin.
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtfrom"
            ' The width goes out as a raw style attribute rather than through the Width property,
            ' unlike the receipt, patient and name boxes.
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 140px;")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtto() As TextBox
            Dim box As New TextBox()
            txtto = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtto"
            DirectCast(box, IAttributeAccessor).SetAttribute("Style", "width: 140px;")
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Value = "C"
            item.Text = "Cash"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim item As New ListItem()
            item.Value = "R"
            item.Text = "Credit"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As New ListItem()
            item.Value = "Q"
            item.Text = "All"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
            Dim cashItem As ListItem = Me.__BuildControl__control10()
            __ctrl.Add(cashItem)
            Dim creditItem As ListItem = Me.__BuildControl__control11()
            __ctrl.Add(creditItem)
            Dim allItem As ListItem = Me.__BuildControl__control12()
            __ctrl.Add(allItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrplist() As DropDownList
            Dim list As New DropDownList()
            drplist = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drplist"
            DirectCast(list, IAttributeAccessor).SetAttribute("class", "chooseCombo")
            DirectCast(list, IAttributeAccessor).SetAttribute("Style", "width: 148px;")
            Me.__BuildControl__control9(list.Items)
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnadvsearch() As Button
            Dim searchButton As New Button()
            btnadvsearch = searchButton
            searchButton.TemplateControl = Me
            searchButton.ApplyStyleSheetSkin(Me)
            searchButton.ID = "btnadvsearch"
            searchButton.CssClass = "NewButton"
            ' The access key r pairs with the "[ALT+R]" in the caption. In most browsers Alt+R
            ' then presses the button.
            searchButton.AccessKey = "r"
            searchButton.Text = "Search[ALT+R]"
            searchButton.Height = New Unit(30.0R, UnitType.Pixel)
            searchButton.Width = New Unit(110.0R, UnitType.Pixel)
            Return searchButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtreceipt() As TextBox
            Dim box As New TextBox()
            txtreceipt = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtreceipt"
            box.Width = New Unit(140.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpatno() As TextBox
            Dim box As New TextBox()
            txtpatno = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtpatno"
            box.Width = New Unit(140.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtname() As TextBox
            Dim box As New TextBox()
            txtname = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtname"
            box.Width = New Unit(140.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The header template is one static slice of the resource, from 6236 to 8424 (2188
            ' characters), written once above the rows.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6236, 2188, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            ' (4, 3) means four static strings and three data-bound ones. They render alternately:
            ' static 0, bound 0, static 1, bound 1, static 2, bound 2, static 3.
            Dim literal As New DataBoundLiteralControl(4, 3)
            literal.TemplateControl = Me
            ' Static 0 stops inside the open <tr> tag. Bound string 0 can then add a style
            ' attribute before static 1 closes the tag with ">".
            literal.SetStaticString(0, vbCrLf & "              <tr class=""Selectedrow""" & vbCrLf & "               ")
            literal.SetStaticString(1, "  >" & vbCrLf & "              <td style=""width: 7%;"" >" & vbCrLf & "                   ")
            literal.SetStaticString(2, vbCrLf & "              </td>" & vbCrLf & "              <td style=""width: 10%;"" >" & vbCrLf & "               ")
            literal.SetStaticString(3, "         " & vbCrLf & "                  ")
            ' The handler runs when the repeater data-binds this item, so the bound strings are
            ' empty until DataBind is called.
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control15
            Return literal
        End Function

        ''' <summary>
        ''' Runs once per RepeaterItem. BindingContainer is that item, and its DataItem is the row
        ''' being bound, read by column name.
        ''' </summary>
        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' IRC_CANCEL "C" puts style='color:Red;font-weight:bold;' into the <tr>. Any other
            ' value gives an empty string, and so does a database null, whose ToString is empty;
            ' the row then stays plain.
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("IRC_CANCEL").ToString() = "C", "style='color:Red;font-weight:bold;'", ""), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(container.DataItem("IR_NO"), CultureInfo.CurrentCulture))
            ' Formats IRD_DATE as day/month/year, so 2 March 2026 becomes 02/03/2026. The slashes
            ' are the current culture's date separator, and a null date yields an empty string.
            target.SetDataBoundString(2, DataBinder.Eval(container.DataItem, "IRD_DATE", "{0:dd/MM/yyyy}"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            ' Each RepeaterItem is a naming container, so this ID repeats in every row while each
            ' rendered name stays distinct.
            hidden.ID = "hdndmcslno"
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control16
            Return hidden
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Carries the row's dmc_slno in the posted form. hdnslno below follows the same
            ' pattern for irc_slno.
            target.Value = Convert.ToString(container.DataItem("dmc_slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As DataBoundLiteralControl
            ' Two static strings around one bound string: static 0, DM_NO, static 1.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, "         " & vbCrLf & "              </td>" & vbCrLf & "              <td style=""width: 7%;"" >" & vbCrLf & "                 ")
            literal.SetStaticString(1, vbCrLf & "                   ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control17
            Return literal
        End Function

        Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("DM_NO"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            hidden.ID = "hdnslno"
            DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control18
            Return hidden
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("irc_slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As DataBoundLiteralControl
            ' Nine static and eight bound strings finish the row: patient number, name, net
            ' amount, discount, payment type, description, user name and the cancelled label.
            ' Static 8 then closes the last cell and the </tr>.
            Dim literal As New DataBoundLiteralControl(9, 8)
            literal.TemplateControl = Me
            literal.SetStaticString(0, "                 " & vbCrLf & "              </td>" & vbCrLf & "              <td style=""width: 10%;"" >" & vbCrLf & "                 ")
            literal.SetStaticString(1, vbCrLf & "              </td>" & vbCrLf & "              <td style=""width: 16%; white-space:normal;"" >" & vbCrLf & "                 ")
            literal.SetStaticString(2, vbCrLf & "              </td>" & vbCrLf & "              <td style=""width: 10%; text-align:right"">" & vbCrLf & "                 ")
            literal.SetStaticString(3, vbCrLf & "              </td>" & vbCrLf & "               <td style=""width: 10%;text-align:right"" >" & vbCrLf & "                 ")
            literal.SetStaticString(4, vbCrLf & "              </td>" & vbCrLf & vbCrLf & "              <td style=""width: 10%;padding-left: 5px;"" >" & vbCrLf & "                 ")
            literal.SetStaticString(5, vbCrLf & "                  " & vbCrLf & "              </td>" & vbCrLf & vbCrLf & "               <td style=""width: 10%;white-space:pre-wrap;"" >" & vbCrLf & "                 ")
            literal.SetStaticString(6, vbCrLf & "              </td>" & vbCrLf & "               <td style=""width: 10%;"" >" & vbCrLf & "                 ")
            literal.SetStaticString(7, vbCrLf & "              </td>" & vbCrLf & "              <td style=""width: 10%;"">" & vbCrLf & "               ")
            literal.SetStaticString(8, " " & vbCrLf & "              </td>" & vbCrLf & "              </tr>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control19
            Return literal
        End Function

        Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(container.DataItem("PTC_PTNAME"), CultureInfo.CurrentCulture))
            ' "f2" gives two decimals in the current culture, so 1500 becomes 1500.00 and 250.5
            ' becomes 250.50. A null amount formats as an empty string.
            target.SetDataBoundString(2, String.Format("{0:f2}", container.DataItem("DMN_NETAMT")))
            target.SetDataBoundString(3, String.Format("{0:f2}", container.DataItem("IRN_DISCOUNT")))
            ' Only "C" reads Cash. Any other code, null included, shows Credit.
            target.SetDataBoundString(4, Convert.ToString(IIf(container.DataItem("DMC_CACR").ToString() = "C", "Cash", "Credit"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, Convert.ToString(container.DataItem("IRC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, Convert.ToString(container.DataItem("usc_name"), CultureInfo.CurrentCulture))
            ' The label uses the same IRC_CANCEL test as the red row style in
            ' __DataBind__control15, so a cancelled row gets both and any other row gets neither.
            ' The span is written into the cell as raw HTML.
            target.SetDataBoundString(7, Convert.ToString(IIf(container.DataItem("IRC_CANCEL").ToString() = "C", "<span id='lbCan' class='Legend LGShadow Priority' style='float:center;background-color:gold;'><b>Cancelled<b></span>", ""), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            ' Each data item gets fresh controls in this order, and the literals open and close
            ' the cells around them. hdndmcslno lands in the date cell and hdnslno in the DM_NO
            ' cell, so reordering these calls breaks the row markup.
            Dim firstLiteral As DataBoundLiteralControl = Me.__BuildControl__control15()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(firstLiteral)
            Dim dmcHidden As HtmlInputHidden = Me.__BuildControl__control16()
            parser.AddParsedSubObject(dmcHidden)
            Dim secondLiteral As DataBoundLiteralControl = Me.__BuildControl__control17()
            parser.AddParsedSubObject(secondLiteral)
            Dim slnoHidden As HtmlInputHidden = Me.__BuildControl__control18()
            parser.AddParsedSubObject(slnoHidden)
            Dim thirdLiteral As DataBoundLiteralControl = Me.__BuildControl__control19()
            parser.AddParsedSubObject(thirdLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The footer only closes the table, so the opening <table> must come from text written
            ' before the first item.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              </table>" & vbCrLf & "              "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptdiscount() As Repeater
            Dim discountRepeater As New Repeater()
            rptdiscount = discountRepeater
            discountRepeater.TemplateControl = Me
            ' CompiledTemplateBuilder calls the given method each time the repeater instantiates a
            ' header, item or footer. Every row therefore gets its own controls and DataBinding
            ' handlers.
            discountRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
            discountRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
            discountRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20))
            discountRepeater.ID = "rptdiscount"
            Return discountRepeater
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The panel's content starts with the resource slice from 8424 to 8972. The literal
            ' after it opens the search table.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8424, 548, True))
            ' The first table row lays out From, To, Type and the Search button. The second holds
            ' Receipt #, Patient ID and Patient Name.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "         <table class=""style1"" style=""padding: 3px;" & vbCrLf & "                        width:90%"">" & vbCrLf & "        <tr>" & vbCrLf & "            " & vbCrLf & "          <td style=""text-align: left; width:10%; "">From</td>" & vbCrLf & "            <td style=""width:10%; "">" & vbCrLf & "                "))
            Dim fromBox As TextBox = Me.__BuildControltxtfrom()
            parser.AddParsedSubObject(fromBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td  style=""text-align: left; width:10%; "">To</td>" & vbCrLf & "            <td style=""width:10%; "">" & vbCrLf & "                "))
            Dim toBox As TextBox = Me.__BuildControltxtto()
            parser.AddParsedSubObject(toBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td  style=""text-align: left; width:5%; "">" & vbCrLf & "                Type" & vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim typeList As DropDownList = Me.__BuildControldrplist()
            parser.AddParsedSubObject(typeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>  " & vbCrLf & "            <td style=""text-align:right"">" & vbCrLf & "                "))
            Dim searchButton As Button = Me.__BuildControlbtnadvsearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "             </tr>" & vbCrLf & vbCrLf & "             <tr>" & vbCrLf & vbCrLf & "                 <td style=""text-align: left; width:10%; ""> Receipt #</td>" & vbCrLf & "          <td style=""width:10%; "">" & vbCrLf & "              "))
            Dim receiptBox As TextBox = Me.__BuildControltxtreceipt()
            parser.AddParsedSubObject(receiptBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          </td>" & vbCrLf & "         <td style=""text-align: left; width:10%; "">" & vbCrLf & "             Patient ID" & vbCrLf & "         </td>" & vbCrLf & "         <td style=""width:10%; "">" & vbCrLf & "          "))
            Dim patientNoBox As TextBox = Me.__BuildControltxtpatno()
            parser.AddParsedSubObject(patientNoBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "         </td>        " & vbCrLf & "                   " & vbCrLf & "            <td style="" padding-left: 3px; text-align: left; width:18%; ""> " & vbCrLf & "             Patient Name" & vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim nameBox As TextBox = Me.__BuildControltxtname()
            parser.AddParsedSubObject(nameBox)
            ' The slice from 8972 to 9507 sits between the name box and the repeater.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8972, 535, True))
            Dim discountRepeater As Repeater = Me.__BuildControlrptdiscount()
            parser.AddParsedSubObject(discountRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              </div>" & vbCrLf & "             </div>                 " & vbCrLf & "            </div>" & vbCrLf & "    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            ' Everything from the search fields to the repeater is in this panel's template. An
            ' async postback from btnadvsearch therefore returns the fields and the rows together
            ' as one partial update.
            updatepanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            panel.ID = "updatepanel1"
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim pageForm As New HtmlForm()
            form1 = pageForm
            pageForm.ID = "form1"
            Dim parser As IParserAccessor = pageForm
            ' The form's leading slice, 9507 to 9967, ends the run of resource slices: 0 to 6236
            ' for the head, 6236 to 8424 for the repeater header, 8424 to 9507 for the panel
            ' content, and 9507 to 9967 for the form.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9507, 460, True))
            Dim manager As ScriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            Dim panel As UpdatePanel = Me.__BuildControlupdatepanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "          " & vbCrLf & "    "))
            Return pageForm
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ip_discountvouchersearch_aspx)
            ' InitializeCulture runs before any control is built. A culture set there governs the
            ' number and date text written later during data binding.
            Me.InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            ' The tree goes: doctype and <html>, the head, <body>, the form, then the closing
            ' tags, in that order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = Me.__BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim pageForm As HtmlForm = Me.__BuildControlform1()
            parser.AddParsedSubObject(pageForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The resource pointer must be set before __BuildControlTree, whose resource-based
            ' literals read from it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput runs last and turns on request validation for later reads of the
            ' Request collections, such as the two Request("Mode") reads while the head renders. A
            ' value that looks like markup then throws instead of being returned.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -266043541
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
