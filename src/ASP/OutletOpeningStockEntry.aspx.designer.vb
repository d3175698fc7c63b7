Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class indent_outletopeningstockentry_aspx
    Inherits Global.PharmacyStore_StoreOpeningStockEntry
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    Public Sub New()
        MyBase.New()

        Me.AppRelativeVirtualPath = "~/Indent/OutletOpeningStockEntry.aspx"

        If (ASP.indent_outletopeningstockentry_aspx.__initialized = False) Then
            ASP.indent_outletopeningstockentry_aspx.__stringResource = Me.ReadStringResource()

            Dim dependencies() As String

            ReDim dependencies(1)

            dependencies(0) = "~/Indent/OutletOpeningStockEntry.aspx"

            dependencies(1) = "~/Indent/OutletOpeningStockEntry.aspx.vb"

            ASP.indent_outletopeningstockentry_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)

            ASP.indent_outletopeningstockentry_aspx.__initialized = True
        End If

        Me.Server.ScriptTimeout = 30000000
    End Sub

    Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
        Dim __ctrl As System.Web.UI.ScriptManager

        __ctrl = New System.Web.UI.ScriptManager

        Me.ScriptManager1 = __ctrl

        __ctrl.ID = "ScriptManager1"

        Return __ctrl
    End Function

    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <div class=""divNormalMessage"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    Processing.. Please Wait...</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "))
    End Sub

    Private Function __BuildControldivLoadMessage() As System.Web.UI.UpdateProgress
        Dim __ctrl As System.Web.UI.UpdateProgress

        __ctrl = New System.Web.UI.UpdateProgress

        Me.divLoadMessage = __ctrl

        __ctrl.ProgressTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control8)
        __ctrl.ID = "divLoadMessage"

        Return __ctrl
    End Function

    Private Function __BuildControllblItem() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblItem = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblItem"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnItemID() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnItemID = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnItemID"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnFootAllowLessMRP() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnFootAllowLessMRP = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnFootAllowLessMRP"

        Return __ctrl
    End Function

    Private Function __BuildControllblPack() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblPack = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblPack"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControllblstrip() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblstrip = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblstrip"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControllblPurRate() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblPurRate = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblPurRate"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControllblPurType() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblPurType = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblPurType"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnOrgMrp() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnOrgMrp = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnOrgMrp"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnMrp() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnMrp = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnMrp"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnMrpType() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnMrpType = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnMrpType"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnPurType() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnPurType = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnPurType"

        Return __ctrl
    End Function

    Private Function __BuildControltxtOpeningDate() As System.Web.UI.WebControls.TextBox
        Dim __ctrl As System.Web.UI.WebControls.TextBox

        __ctrl = New System.Web.UI.WebControls.TextBox

        Me.txtOpeningDate = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "txtOpeningDate"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "W100 Mandatory")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "width: 40%; border-color: black; color: black;")

        Return __ctrl
    End Function

    Private Function __BuildControllblCategory() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblCategory = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblCategory"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    width: 15%")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnCategory() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnCategory = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnCategory"

        Return __ctrl
    End Function

    Private Function __BuildControllblGroup() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblGroup = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblGroup"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    width: 15%")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnGroupID() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnGroupID = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnGroupID"

        Return __ctrl
    End Function

    Private Function __BuildControllblStock() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblStock = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblStock"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControllblLooseStock() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblLooseStock = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblLooseStock"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControllblValue() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblValue = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblValue"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold")

        Return __ctrl
    End Function

    Private Function __BuildControllblBreakable() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblBreakable = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblBreakable"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    width: 15%")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnBreakable() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnBreakable = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnBreakable"

        Return __ctrl
    End Function

    Private Function __BuildControllblBreakableQty() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblBreakableQty = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblBreakableQty"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    width: 15%")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnBreakableQty() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnBreakableQty = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnBreakableQty"

        Return __ctrl
    End Function

    Private Function __BuildControllblBatchReq() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblBatchReq = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblBatchReq"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "labelHead")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "font-weight: bold;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    width: 15%")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnBatchReq() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnBatchReq = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnBatchReq"

        Return __ctrl
    End Function

    Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25784, 3544, True))
    End Sub

    Private Function __BuildControl__control12() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblSlNo"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control12

        Return __ctrl
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control13() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnItcFlag"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControl__control14() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblSupplier"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "text-transform: uppercase;")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control14

        Return __ctrl
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("Supplier"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnSupplierCode"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15

        Return __ctrl
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("SupplierCode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control16() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblBatchNo"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control16

        Return __ctrl
    End Function

    Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("BatchNo"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control17() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblExpDate"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17

        Return __ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Me.DateNullCheck(Container.DataItem("ExpDate")), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control18() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblTax"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "text-transform: uppercase;")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control18

        Return __ctrl
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("Tax"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control19() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnTaxcode"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control19

        Return __ctrl
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("TaxId"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control20() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblQty"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control20

        Return __ctrl
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("Qty"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control21() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblStockQty"

        __ctrl.Visible = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control21

        Return __ctrl
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("STOCKQTY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control22() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblLooseQty"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22

        Return __ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("Loose"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control23() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblStockLooseQty"

        __ctrl.Visible = False

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23

        Return __ctrl
    End Function

    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("StockLooseQty"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control24() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblRateUnit"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24

        Return __ctrl
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("RateUnit"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control25() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnRateUnit"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control25

        Return __ctrl
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("RateUnitID"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control26() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblRate"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control26

        Return __ctrl
    End Function

    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(If(IsDBNull(Me.Eval("Rate")), "", FormatNumber(CDbl(Me.Eval("Rate")), CInt(hdnInvDecimal.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control27() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblMrpUnit"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control27

        Return __ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(Container.DataItem("MrpUnit"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control28() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnMrpUnit"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control28

        Return __ctrl
    End Function

    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("MrpUnitID"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control29() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblOrgMrp"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control29

        Return __ctrl
    End Function

    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(If(IsDBNull(Me.Eval("OrgMrp")), "", FormatNumber(CDbl(Me.Eval("OrgMrp")), CInt(hdnInvDecimal.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control30() As System.Web.UI.WebControls.Label
        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "lblMrp"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control30

        Return __ctrl
    End Function

    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.WebControls.Label

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.Label)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Text = Convert.ToString(If(IsDBNull(Me.Eval("Mrp")), "", FormatNumber(CDbl(Me.Eval("Mrp")), CInt(hdnInvDecimal.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control31() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidSaved"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control31

        Return __ctrl
    End Function

    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("Saved"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control32() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidChange"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control32

        Return __ctrl
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("Change"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control33() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidItcSlno"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control33

        Return __ctrl
    End Function

    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("ITC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control34() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidDocNo"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control34

        Return __ctrl
    End Function

    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("ITC_DOCNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control35() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidRemoved"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control35

        Return __ctrl
    End Function

    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = Convert.ToString(Container.DataItem("Removed"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control36() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ImageUrl = "../Img/Edit.png"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    margin-top: 0px;")

        __ctrl.CommandName = "EditItem"

        __ctrl.CssClass = "NewButton Edit"

        __ctrl.ID = "imgEdit"

        __ctrl.ToolTip = "Edit Item"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control36

        Return __ctrl
    End Function

    Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.ImageButton)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.CommandArgument = Convert.ToString(Container.DataItem("SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Function __BuildControl__control37() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ImageUrl = "../Img/Clear.png"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    margin-top: 0px;")

        __ctrl.CommandName = "Delete"

        __ctrl.CssClass = "NewButton"

        __ctrl.ID = "imgDelete"

        __ctrl.ToolTip = "Delete Item"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control37

        Return __ctrl
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        Dim Container As System.Web.UI.WebControls.RepeaterItem

        __ctrl = CType(sender, System.Web.UI.WebControls.ImageButton)

        Container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.CommandArgument = Convert.ToString(Container.DataItem("SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 2%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl1 As System.Web.UI.WebControls.Label = Me.__BuildControl__control12

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control13

        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 15%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl3 As System.Web.UI.WebControls.Label = Me.__BuildControl__control14

        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control15

        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl5 As System.Web.UI.WebControls.Label = Me.__BuildControl__control16

        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 8%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl6 As System.Web.UI.WebControls.Label = Me.__BuildControl__control17

        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 9%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl7 As System.Web.UI.WebControls.Label = Me.__BuildControl__control18

        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control19

        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%;text-align:right;padding-right:1em;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl9 As System.Web.UI.WebControls.Label = Me.__BuildControl__control20

        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl10 As System.Web.UI.WebControls.Label = Me.__BuildControl__control21

        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%;text-align:right;padding-right:1em;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl11 As System.Web.UI.WebControls.Label = Me.__BuildControl__control22

        __parser.AddParsedSubObject(__ctrl11)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl12 As System.Web.UI.WebControls.Label = Me.__BuildControl__control23

        __parser.AddParsedSubObject(__ctrl12)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl13 As System.Web.UI.WebControls.Label = Me.__BuildControl__control24

        __parser.AddParsedSubObject(__ctrl13)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control25

        __parser.AddParsedSubObject(__ctrl14)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""text-align:right;width: 10%;padding-right:0.5em;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl15 As System.Web.UI.WebControls.Label = Me.__BuildControl__control26

        __parser.AddParsedSubObject(__ctrl15)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl16 As System.Web.UI.WebControls.Label = Me.__BuildControl__control27

        __parser.AddParsedSubObject(__ctrl16)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control28

        __parser.AddParsedSubObject(__ctrl17)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""text-align:right;width: 10%;padding-right:.5em;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl18 As System.Web.UI.WebControls.Label = Me.__BuildControl__control29

        __parser.AddParsedSubObject(__ctrl18)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29328, 257, True))

        Dim __ctrl19 As System.Web.UI.WebControls.Label = Me.__BuildControl__control30

        __parser.AddParsedSubObject(__ctrl19)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 3%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl20 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control31

        __parser.AddParsedSubObject(__ctrl20)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control32

        __parser.AddParsedSubObject(__ctrl21)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control33

        __parser.AddParsedSubObject(__ctrl22)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control34

        __parser.AddParsedSubObject(__ctrl23)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control35

        __parser.AddParsedSubObject(__ctrl24)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl25 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control36

        __parser.AddParsedSubObject(__ctrl25)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 3%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl26 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control37

        __parser.AddParsedSubObject(__ctrl26)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
    End Sub

    Private Function __BuildControl__control39() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnRowNum"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControl__control40() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")

        __ctrl.ID = "txtSupplier"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti Mandatory")

        Return __ctrl
    End Function

    Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnSuppCode"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControl__control42() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        __ctrl.ID = "txtBatchNo"

        __ctrl.MaxLength = 15

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti Mandatory")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")

        Return __ctrl
    End Function

    Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 80%;")

        __ctrl.ID = "txtExpDate"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti Mandatory")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")

        __ctrl.MaxLength = 10

        Return __ctrl
    End Function

    Private Function __BuildControl__control44() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")

        __ctrl.ID = "txtTax"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti Mandatory")

        Return __ctrl
    End Function

    Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnTax"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControl__control46() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidFtaxTypeName"

        Return __ctrl
    End Function

    Private Function __BuildControl__control47() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidFPurTaxPer"

        Return __ctrl
    End Function

    Private Function __BuildControl__control48() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidFSaleTaxPer"

        Return __ctrl
    End Function

    Private Function __BuildControl__control49() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidFMrpTaxPer"

        Return __ctrl
    End Function

    Private Function __BuildControl__control50() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidFAlias"

        Return __ctrl
    End Function

    Private Function __BuildControl__control51() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%;text-align:right;")

        __ctrl.ID = "txtQty"

        __ctrl.MaxLength = 10

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumOnly(event);")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti Mandatory ")

        Return __ctrl
    End Function

    Private Function __BuildControl__control52() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%;")

        __ctrl.ID = "txtLooseQty"

        __ctrl.MaxLength = 10

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumOnly(event);")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti Mandatory")

        Return __ctrl
    End Function

    Private Function __BuildControl__control55() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "No"

        __ctrl.Value = "N"

        Return __ctrl
    End Function

    Private Function __BuildControl__control56() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "Pack"

        __ctrl.Value = "P"

        Return __ctrl
    End Function

    Private Function __BuildControl__control57() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "Box"

        __ctrl.Value = "B"

        Return __ctrl
    End Function

    Private Sub __BuildControl__control54(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        __ctrl.[Add](Me.__BuildControl__control55)

        __ctrl.[Add](Me.__BuildControl__control56)

        __ctrl.[Add](Me.__BuildControl__control57)
    End Sub

    Private Function __BuildControl__control53() As System.Web.UI.WebControls.DropDownList
        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "")

        __ctrl.ID = "ddlRateUnit"

        Me.__BuildControl__control54(__ctrl.Items)

        Return __ctrl
    End Function

    Private Function __BuildControl__control58() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        __ctrl.MaxLength = 25

        __ctrl.ID = "txtRate"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti FormatNumber Mandatory")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:right;width:90%;")

        Return __ctrl
    End Function

    Private Function __BuildControl__control61() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "No"

        __ctrl.Value = "N"

        Return __ctrl
    End Function

    Private Function __BuildControl__control62() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "Pack"

        __ctrl.Value = "P"

        Return __ctrl
    End Function

    Private Function __BuildControl__control63() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "Box"

        __ctrl.Value = "B"

        Return __ctrl
    End Function

    Private Sub __BuildControl__control60(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        __ctrl.[Add](Me.__BuildControl__control61)

        __ctrl.[Add](Me.__BuildControl__control62)

        __ctrl.[Add](Me.__BuildControl__control63)
    End Sub

    Private Function __BuildControl__control59() As System.Web.UI.WebControls.DropDownList
        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "")

        __ctrl.ID = "ddlMrpUnit"

        Me.__BuildControl__control60(__ctrl.Items)

        Return __ctrl
    End Function

    Private Function __BuildControl__control64() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        __ctrl.MaxLength = 25

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti FormatNumber Mandatory")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")

        __ctrl.ID = "txtOriginalMrp"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:right;width:90%;")

        Return __ctrl
    End Function

    Private Function __BuildControl__control65() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        __ctrl.MaxLength = 25

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FooterAnti FormatNumber Mandatory")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")

        __ctrl.ID = "txtMrp"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:right;width:90%;")

        Return __ctrl
    End Function

    Private Function __BuildControl__control66() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ImageUrl = "../Img/OK.png"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px")

        __ctrl.CommandName = "AddRow"

        __ctrl.CssClass = "NewButton ok"

        __ctrl.ID = "imgAdd"

        __ctrl.ToolTip = "Add Item"

        Return __ctrl
    End Function

    Private Function __BuildControl__control67() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ImageUrl = "../Img/Clear.png"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;")

        __ctrl.CommandName = "ClearItem"

        __ctrl.CssClass = "NewButton"

        __ctrl.ID = "imgclear"

        __ctrl.ToolTip = "Clear Item"

        Return __ctrl
    End Function

    Private Function __BuildControl__control68() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnChange"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnItcSlno"

        Return __ctrl
    End Function

    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnDocNo"

        Return __ctrl
    End Function

    Private Sub __BuildControl__control38(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 2%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control39

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 15%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control40

        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control41

        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control42

        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 8%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control43

        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 9%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control44

        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control45

        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control46

        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control47

        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control48

        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control49

        __parser.AddParsedSubObject(__ctrl11)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control50

        __parser.AddParsedSubObject(__ctrl12)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control51

        __parser.AddParsedSubObject(__ctrl13)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control52

        __parser.AddParsedSubObject(__ctrl14)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl15 As System.Web.UI.WebControls.DropDownList = Me.__BuildControl__control53

        __parser.AddParsedSubObject(__ctrl15)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""text-align:right;width: 10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control58

        __parser.AddParsedSubObject(__ctrl16)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl17 As System.Web.UI.WebControls.DropDownList = Me.__BuildControl__control59

        __parser.AddParsedSubObject(__ctrl17)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""text-align:right;width: 10%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl18 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control64

        __parser.AddParsedSubObject(__ctrl18)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""text-align:right;width: 10%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control65

        __parser.AddParsedSubObject(__ctrl19)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 3%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl20 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control66

        __parser.AddParsedSubObject(__ctrl20)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <td style=""width: 3%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl21 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control67

        __parser.AddParsedSubObject(__ctrl21)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control68

        __parser.AddParsedSubObject(__ctrl22)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control69

        __parser.AddParsedSubObject(__ctrl23)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))

        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control70

        __parser.AddParsedSubObject(__ctrl24)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
    End Sub

    Private Function __BuildControlrptSupplier() As System.Web.UI.WebControls.Repeater
        Dim __ctrl As System.Web.UI.WebControls.Repeater

        __ctrl = New System.Web.UI.WebControls.Repeater

        Me.rptSupplier = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control10)

        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control11)

        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control38)

        __ctrl.ID = "rptSupplier"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnSupplierID() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnSupplierID = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnSupplierID"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnTaxID() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnTaxID = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnTaxID"

        Return __ctrl
    End Function


    Private Function __BuildControlhdnMode() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnMode = __ctrl

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnMode"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnStrip() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnStrip = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnStrip"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnPack() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnPack = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnPack"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnBatchReqd() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnBatchReqd = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnBatchReqd"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnInvDecimal() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnInvDecimal = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnInvDecimal"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Function __BuildControlhdnQtyDecimal() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnQtyDecimal = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ID = "hdnQtyDecimal"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        Return __ctrl
    End Function

    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29585, 425, True))

        Dim __ctrl1 As System.Web.UI.WebControls.Label = Me.__BuildControllblItem

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnItemID

        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnFootAllowLessMRP

        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td style=""width: 10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                Qty in Pack&nbsp;&nbsp;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl4 As System.Web.UI.WebControls.Label = Me.__BuildControllblPack

        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td style=""width: 10%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                Pack in Box&nbsp;&nbsp;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl5 As System.Web.UI.WebControls.Label = Me.__BuildControllblstrip

        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td style=""width: 25%"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                Purchase Rate&nbsp;&nbsp;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl6 As System.Web.UI.WebControls.Label = Me.__BuildControllblPurRate

        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;per&nbsp;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl7 As System.Web.UI.WebControls.Label = Me.__BuildControllblPurType

        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnOrgMrp

        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnMrp

        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnMrpType

        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnPurType

        __parser.AddParsedSubObject(__ctrl11)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30010, 268, True))

        Dim __ctrl12 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtOpeningDate

        __parser.AddParsedSubObject(__ctrl12)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30278, 275, True))

        Dim __ctrl13 As System.Web.UI.WebControls.Label = Me.__BuildControllblCategory

        __parser.AddParsedSubObject(__ctrl13)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnCategory

        __parser.AddParsedSubObject(__ctrl14)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td style=""width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                Group" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td colspan=""3"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl15 As System.Web.UI.WebControls.Label = Me.__BuildControllblGroup

        __parser.AddParsedSubObject(__ctrl15)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnGroupID

        __parser.AddParsedSubObject(__ctrl16)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td style=""width: 10%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                Op.Stock&nbsp;&nbsp;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl17 As System.Web.UI.WebControls.Label = Me.__BuildControllblStock

        __parser.AddParsedSubObject(__ctrl17)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                &nbsp; Op.Loose.Stock&nbsp;&nbsp;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl18 As System.Web.UI.WebControls.Label = Me.__BuildControllblLooseStock

        __parser.AddParsedSubObject(__ctrl18)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td style=""width: 10%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                Op.Value&nbsp;&nbsp;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl19 As System.Web.UI.WebControls.Label = Me.__BuildControllblValue

        __parser.AddParsedSubObject(__ctrl19)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30553, 281, True))

        Dim __ctrl20 As System.Web.UI.WebControls.Label = Me.__BuildControllblBreakable

        __parser.AddParsedSubObject(__ctrl20)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnBreakable

        __parser.AddParsedSubObject(__ctrl21)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td style=""width: 5%;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                Breakable Qty" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td colspan=""3"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl22 As System.Web.UI.WebControls.Label = Me.__BuildControllblBreakableQty

        __parser.AddParsedSubObject(__ctrl22)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnBreakableQty

        __parser.AddParsedSubObject(__ctrl23)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30834, 260, True))

        Dim __ctrl24 As System.Web.UI.WebControls.Label = Me.__BuildControllblBatchReq

        __parser.AddParsedSubObject(__ctrl24)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl25 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnBatchReq

        __parser.AddParsedSubObject(__ctrl25)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <td colspan=""9"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <div style=""width: 100%; max-height: 135px; overflow: auto;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))

        Dim __ctrl26 As System.Web.UI.WebControls.Repeater = Me.__BuildControlrptSupplier

        __parser.AddParsedSubObject(__ctrl26)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl27 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnSupplierID

        __parser.AddParsedSubObject(__ctrl27)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl28 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnTaxID

        __parser.AddParsedSubObject(__ctrl28)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl29 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnMode

        __parser.AddParsedSubObject(__ctrl29)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl30 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnStrip

        __parser.AddParsedSubObject(__ctrl30)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl31 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnPack

        __parser.AddParsedSubObject(__ctrl31)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl32 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnBatchReqd

        __parser.AddParsedSubObject(__ctrl32)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnInvDecimal

        __parser.AddParsedSubObject(__ctrl33)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "))

        Dim __ctrl34 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnQtyDecimal

        __parser.AddParsedSubObject(__ctrl34)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <div class=""cssNoContent"" id=""infodiv"" style=""margin-top: 59px; display: none"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    No Data Found !</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "))
    End Sub

    Private Function __BuildControlUpdatePanel1() As System.Web.UI.UpdatePanel
        Dim __ctrl As System.Web.UI.UpdatePanel

        __ctrl = New System.Web.UI.UpdatePanel

        Me.UpdatePanel1 = __ctrl

        __ctrl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control9)

        __ctrl.ID = "UpdatePanel1"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnChanged() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnChanged = __ctrl

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnChanged"

        Return __ctrl
    End Function

    Private Function __BuildControlhdnNetAmount() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        Me.hdnNetAmount = __ctrl

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hdnNetAmount"

        Return __ctrl
    End Function

    Private Function __BuildControlbtSave() As System.Web.UI.WebControls.Button
        Dim __ctrl As System.Web.UI.WebControls.Button

        __ctrl = New System.Web.UI.WebControls.Button

        Me.btSave = __ctrl

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "btSave"

        __ctrl.CssClass = "NewButton"

        __ctrl.Text = " Save "

        __ctrl.ToolTip = "Save [Alt+S]"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "margin-right: 5px; width: 100px;")

        Return __ctrl
    End Function

    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm

        __ctrl = New System.Web.UI.HtmlControls.HtmlForm

        Me.form1 = __ctrl

        __ctrl.ID = "form1"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "))

        Dim __ctrl1 As System.Web.UI.ScriptManager = Me.__BuildControlScriptManager1

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        "))

        Dim __ctrl2 As System.Web.UI.UpdateProgress = Me.__BuildControldivLoadMessage

        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        "))

        Dim __ctrl3 As System.Web.UI.UpdatePanel = Me.__BuildControlUpdatePanel1

        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <div id=""divFooterTools"" class=""LGBorder LGShadow"" style=""position: fixed; bottom: -4px;" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            left: -20px; background-color: #f1f1f1; width: 100%; padding: 10px; text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnChanged

        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnNetAmount

        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            "))

        Dim __ctrl6 As System.Web.UI.WebControls.Button = Me.__BuildControlbtSave

        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "))

        Return __ctrl
    End Function

    Private Sub __BuildControlTree(ByVal __ctrl As indent_outletopeningstockentry_aspx)
        Me.InitializeCulture()

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControl__control2

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<body>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    <div id=""divErrorMessage"" style="""">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1

        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</body>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</html>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""))
    End Sub

    Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlHead

        __ctrl = New System.Web.UI.HtmlControls.HtmlHead("head")

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTitle = Me.__BuildControl__control3

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlLink
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControl__control4

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control5

        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 272, True))

        __ctrl4 = Me.__BuildControl__control6

        __parser.AddParsedSubObject(__ctrl4)

        __ctrl5 = Me.__BuildControl__control7

        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(272, 25512, True))

        Return __ctrl
    End Function

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()

        Me.SetStringResourcePointer(ASP.indent_outletopeningstockentry_aspx.__stringResource, 0)

        Me.__BuildControlTree(Me)

        Me.AddWrappedFileDependencies(ASP.indent_outletopeningstockentry_aspx.__fileDependencies)

        Me.Request.ValidateInput()
    End Sub

    Public Overrides Function GetTypeHashCode() As Integer
        Return 2108624636
    End Function

#Region "Helper functions"

    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub


#End Region

#Region "Type-safe Control Properties"

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Dim baseValue As Boolean = False

            Return baseValue
        End Get
    End Property


#End Region

#Region "Control Tree Building Methods"

    Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTitle
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTitle

        __ctrl = New System.Web.UI.HtmlControls.HtmlTitle

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)


        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Opening Stock"))

        Return __ctrl
    End Function

    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlLink

        __ctrl = New System.Web.UI.HtmlControls.HtmlLink

        __ctrl.Href = "../css/EMRStyle.css"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")

        Return __ctrl
    End Function

    Private Function __BuildControl__control5() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlLink

        __ctrl = New System.Web.UI.HtmlControls.HtmlLink

        __ctrl.Href = "../css/EMRPatientRecord.css"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")

        Return __ctrl
    End Function

    Private Function __BuildControl__control6() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlLink

        __ctrl = New System.Web.UI.HtmlControls.HtmlLink

        __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text/css")

        Return __ctrl
    End Function

    Private Function __BuildControl__control7() As System.Web.UI.HtmlControls.HtmlLink
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlLink

        __ctrl = New System.Web.UI.HtmlControls.HtmlLink

        __ctrl.Href = "../jqueryui/css/listbox.css"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("rel", "stylesheet")

        Return __ctrl
    End Function

#End Region

End Class
End Namespace
