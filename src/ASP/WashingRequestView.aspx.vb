' Builds the server-side control tree for a page that lists washing requests: a head with a title
' and icon and stylesheet links, then a form holding a script manager, a progress indicator and a
' summary div whose update panel wraps two hidden fields and a repeater table. FrameworkInitialize
' drives the build by pointing the page at the shared string resource and then calling
' __BuildControlTree, which calls the head and form builders. Each builder creates smaller
' controls through further builders and appends them in document order through IParserAccessor.
' Builders for named controls also store the control in the matching page field (Head1, form1,
' rptEditSelection and so on) so the base class can reach it. Row text is filled per repeater item
' by the DataBinding handlers, which read columns from each bound item.
Imports CylazaFx40.Sysatro.CAS.Domain
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls


Namespace ASP
''' <summary>
''' Page class that derives from Laundry_WashingRequestView; implementing IRequiresSessionState
''' gives requests for this page read and write access to session state.
''' </summary>
Public Class laundry_washingrequestview_aspx
    Inherits Global.Laundry_WashingRequestView
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Becomes True at the end of the first constructor run, so the resource read and the
    ''' dependency wrapping happen once and are then shared by later instances.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Shared string resource; CreateResourceBasedLiteralControl cuts literal text out of it by
    ''' start offset and length.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped dependencies on the markup file and its code-behind file, registered with each
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' The virtual path is set before ReadStringResource and GetWrappedFileDependencies run,
        ' because both work relative to this page.
        Me.AppRelativeVirtualPath = "~/Laundry/WashingRequestView.aspx"
        If Not laundry_washingrequestview_aspx.__initialized Then
            laundry_washingrequestview_aspx.__stringResource = Me.ReadStringResource()
            ' In VB the bound is the upper index, so New String(1) gives two slots, 0 and 1, one
            ' for each dependency below.
            Dim dependencies() As String = New String(1) {}
            dependencies(0) = "~/Laundry/WashingRequestView.aspx"
            dependencies(1) = "~/Laundry/WashingRequestView.aspx.vb"
            laundry_washingrequestview_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            laundry_washingrequestview_aspx.__initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False turns off name-based wiring of Page_Load-style methods, so page event
    ''' handlers only run if they are attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As HtmlTitle
        Dim title As HtmlTitle = New HtmlTitle()
        Dim parser As IParserAccessor = title
        parser.AddParsedSubObject(New LiteralControl(" Washing Requests"))
        Return title
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As HtmlLink
        Dim link As HtmlLink = New HtmlLink()
        ' HtmlLink exposes only Href as a property, so rel and type are written as plain
        ' attributes through IAttributeAccessor.
        CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        link.Href = "../Img/favicon.ico"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As HtmlLink
        Dim link As HtmlLink = New HtmlLink()
        link.Href = "../css/LaundryStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As HtmlLink = New HtmlLink()
        link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As HtmlLink = New HtmlLink()
        link.Href = "../CSS/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As HtmlLink
        Dim link As HtmlLink = New HtmlLink()
        link.Href = "../CSS/jquery-DT-pagination.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHead1() As HtmlHead
        ' The tag name passed in is what the control renders as.
        Dim head As HtmlHead = New HtmlHead("head")
        ' The field is assigned before any children are added, so the page already refers to this
        ' head object while it is being filled.
        Head1 = head
        head.ID = "Head1"
        Dim title As HtmlTitle = Me.__BuildControl__control2()
        Dim iconLink As HtmlLink
        Dim laundryStyleLink As HtmlLink
        Dim jqueryUiLink As HtmlLink
        Dim emrStyleLink As HtmlLink
        Dim paginationLink As HtmlLink
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(title)
        iconLink = Me.__BuildControl__control3()
        parser.AddParsedSubObject(iconLink)
        laundryStyleLink = Me.__BuildControl__control4()
        parser.AddParsedSubObject(laundryStyleLink)
        jqueryUiLink = Me.__BuildControl__control5()
        parser.AddParsedSubObject(jqueryUiLink)
        emrStyleLink = Me.__BuildControl__control6()
        parser.AddParsedSubObject(emrStyleLink)
        ' Resource ranges chain end to end across the page: 0+693 gives 693, 693+6119 gives 6812,
        ' 6812+2179 gives 8991, 8991+321 gives 9312, and the form range 9312+480 ends at 9792.
        ' Changing one length therefore shifts every later start offset.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 693, True))
        paginationLink = Me.__BuildControl__control7()
        parser.AddParsedSubObject(paginationLink)
        ' This range is rendered after the pagination link, so the link sits between the two
        ' resource pieces in the head output.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(693, 6119, True))
        Return head
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManger1() As ScriptManager
        Dim manager As ScriptManager = New ScriptManager()
        ScriptManger1 = manager
        manager.ID = "ScriptManger1"
        Return manager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Template content shown by the UpdateProgress control while an asynchronous postback is
        ' running.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim progress As UpdateProgress = New UpdateProgress()
        UpdateProgess1 = progress
        ' The template builder calls __BuildControl__control8 each time the template is
        ' instantiated, so every instance gets new controls rather than shared ones.
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
        progress.ID = "UpdateProgess1"
        Return progress
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidRequests() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        hidRequests = hidden
        ' Makes this page the template owner of the input.
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidRequests"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnPOPUPMode() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        hdnPOPUPMode = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnPOPUPMode"
        ' The field starts each render with an empty value.
        hidden.Value = ""
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The header template is rendered once before the rows and takes its whole markup from
        ' resource range 6812 to 8990 (length 2179).
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6812, 2179, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As DataBoundLiteralControl
        ' The arguments give two static strings and one bound slot, which render interleaved as
        ' static 0, bound 0, static 1: the row opening, the row number, then the whitespace before
        ' the hidden input.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        ' A click anywhere on the row calls the client function CallAcceptReject and passes the
        ' row element to it.
        literal.SetStaticString(0, vbCrLf & "                                        <tr onclick=""CallAcceptReject(this);""  style=""height: 30px;"">" & vbCrLf & "                                            <td style=""width: 5%; padding-right: 15px; cursor: pointer;"" align=""center"">" & vbCrLf & "                                                ")
        literal.SetStaticString(1, vbCrLf & "                                                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBinding__control12
        Return literal
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' ItemIndex is zero-based, so the first row shows 1; the item at index 4 shows "5".
        literal.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Every row uses the same server ID. Repeater items are naming containers, so the rendered
        ' client IDs still differ from row to row. No page field is assigned, because there is one
        ' input per item.
        hidden.ID = "hidWRCslno"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control13
        Return hidden
    End Function

    Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim Container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        ' DataItem is typed as Object, so the column lookup is late-bound. Convert.ToString turns
        ' a DBNull column into an empty string instead of throwing.
        hidden.Value = Convert.ToString(Container.DataItem("WRC_SLNO"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        ' Eight static strings around seven bound slots render as static 0, bound 0, and so on
        ' through bound 6 and static 7. The count of bound slots must match the indexes set in
        ' __DataBinding__control14.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(8, 7)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: left; cursor: pointer;"">" & vbCrLf & "                                                ")
        literal.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: left; padding-right: 15px; cursor: pointer;"">" & vbCrLf & "                                                ")
        literal.SetStaticString(2, vbCrLf & "                                                  " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: left; cursor: pointer;"">" & vbCrLf & "                                                ")
        literal.SetStaticString(3, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: left; cursor: pointer;"">" & vbCrLf & "                                                ")
        literal.SetStaticString(4, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: left; cursor: pointer;"">" & vbCrLf & "                                                ")
        literal.SetStaticString(5, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: left; cursor: pointer;"">" & vbCrLf & "                                                ")
        literal.SetStaticString(6, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: left; cursor: pointer;"">" & vbCrLf & "                                                ")
        ' The last static string closes the final cell and the row.
        literal.SetStaticString(7, vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBinding__control14
        Return literal
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' Slot 0 goes into the second cell, right after the number cell. The date text follows the
        ' current culture, which InitializeCulture set before the tree was built.
        literal.SetDataBoundString(0, Convert.ToString(Container.DataItem("RequestDate"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(Container.DataItem("FrmName"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(2, Convert.ToString(Container.DataItem("FrmType"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(3, Convert.ToString(Container.DataItem("RequestedBy"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(4, Convert.ToString(Container.DataItem("WashItems"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(5, Convert.ToString(Container.DataItem("IronItems"), CultureInfo.CurrentCulture))
        ' Unlike the columns above, CStr does not turn a DBNull into an empty string; a DBNull
        ' here raises an invalid cast. ProperCase capitalizes the first letter of each word, so
        ' "LAUNDRY STAFF" becomes "Laundry Staff".
        literal.SetDataBoundString(6, StrConv(CStr(Container.DataItem("UserName")), VbStrConv.ProperCase))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        ' Each item gets the row opening, the hidden serial input and the remaining cells in that
        ' order, so the hidden input falls inside the first cell after the row number.
        Dim rowStart As DataBoundLiteralControl = Me.__BuildControl__control12()
        Dim slnoHidden As HtmlInputHidden
        Dim rowCells As DataBoundLiteralControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(rowStart)
        slnoHidden = Me.__BuildControl__control13()
        parser.AddParsedSubObject(slnoHidden)
        rowCells = Me.__BuildControl__control14()
        parser.AddParsedSubObject(rowCells)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control15(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The footer is rendered once after the last row and closes the tbody and the table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </tbody> </table>" & vbCrLf & "                                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptEditSelection() As Repeater
        ' The repeater creates one set of item-template controls per data item, and only when it
        ' is data-bound; with no items, just the header and footer render.
        Dim rpt As Repeater = New Repeater()
        rptEditSelection = rpt
        rpt.TemplateControl = Me
        rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
        rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
        rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
        rpt.ID = "rptEditSelection"
        Return rpt
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim requestsHidden As HtmlInputHidden
        Dim popupModeHidden As HtmlInputHidden
        Dim rpt As Repeater
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        requestsHidden = Me.__BuildControlhidRequests()
        parser.AddParsedSubObject(requestsHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        popupModeHidden = Me.__BuildControlhdnPOPUPMode()
        parser.AddParsedSubObject(popupModeHidden)
        ' Resource range 8991 to 9311 (length 321) sits between the hidden fields and the
        ' repeater.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8991, 321, True))
        rpt = Me.__BuildControlrptEditSelection()
        parser.AddParsedSubObject(rpt)
        ' Closes the two div elements that enclose the repeater.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlupdPOPUP() As UpdatePanel
        Dim panel As UpdatePanel = New UpdatePanel()
        updPOPUP = panel
        ' Everything inside this content template is re-rendered on partial postbacks that update
        ' the panel.
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
        panel.ID = "updPOPUP"
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSummaryDiv() As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        SummaryDiv = div
        ' The style is set as a raw attribute string, so the top margin and padding rules reach
        ' the browser unchanged.
        CType(div, IAttributeAccessor).SetAttribute("style", "width: 100%; padding: 1px !important;box-sizing:border-box;margin-top:36px")
        div.ID = "SummaryDiv"
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = div
        ' Opens the divWR container around the update panel; its closing tag is written right
        ' after the panel.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             <div id=""divWR"" title=""Washing Requests""  >" & vbCrLf & "                "))
        panel = Me.__BuildControlupdPOPUP()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "          "))
        Return div
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As HtmlForm
        Dim form As HtmlForm = New HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim manager As ScriptManager
        Dim progress As UpdateProgress
        Dim summary As HtmlGenericControl
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The script manager is added before the UpdateProgress and the UpdatePanel, which look it
        ' up when they initialize.
        manager = Me.__BuildControlScriptManger1()
        parser.AddParsedSubObject(manager)
        ' Resource range 9312 to 9791 (length 480) sits between the script manager and the
        ' progress indicator.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9312, 480, True))
        progress = Me.__BuildControlUpdateProgess1()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New LiteralControl("     " & vbCrLf & "         "))
        summary = Me.__BuildControlSummaryDiv()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       " & vbCrLf & "  " & vbCrLf & "    "))
        Return form
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As laundry_washingrequestview_aspx)
        ' Culture is set before any control is created, so the CurrentCulture used by the binding
        ' handlers reflects the page's culture settings.
        Me.InitializeCulture()
        Dim head As HtmlHead
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        ' The doctype and the opening html tag are emitted as plain literals before the head
        ' control.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = Me.__BuildControlHead1()
        parser.AddParsedSubObject(head)
        ' Page scrolling is turned off on the body; the form follows as the only server control
        ' inside it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body style=""overflow: hidden"">" & vbCrLf & "    "))
        form = Me.__BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer must be set before the tree is built, because every
        ' CreateResourceBasedLiteralControl call reads from it.
        Me.SetStringResourcePointer(laundry_washingrequestview_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Registers the shared dependencies on the markup and code-behind files with this
        ' instance.
        Me.AddWrappedFileDependencies(laundry_washingrequestview_aspx.__fileDependencies)
        ' Turns on request validation for this request; input that the framework treats as
        ' potentially dangerous raises an exception when the form, query string or cookie
        ' collections are read.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 88000198
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
