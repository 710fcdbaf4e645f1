' Builds a page that lists assessment records in a paged grid, with two radio buttons to switch
' between a cash list and a credit/insurance list, a note label and a print button.
' FrameworkInitialize drives construction: it points the page at a shared string resource, and
' then __BuildControlTree assembles static markup, the form, a script manager, a progress
' indicator and an update panel whose content template holds the radios, label, button and grid.
' Each grid column is a template field whose label, hidden input or button fills itself from the
' current data row when DataBinding fires. Most columns also have an extractor that reads that
' value back under the same key. The Shared fields are filled once, by the first instance
' constructed, and every later instance reuses them.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Page class whose instances are built entirely in code. Each __BuildControl method creates one
''' control or template, stores it in the matching inherited field where one exists, and returns it
''' to the builder that adds it to its parent.
''' </summary>
Public Class passessment_assessmentrateincreaselist_aspx
    Inherits PAssessment_AssessmentRateIncreaseList

    ''' <summary>
    ''' Guards the one-time setup in the constructor. Because it is Shared, the resource and
    ''' dependency list below are read once per application domain and then reused by every
    ''' instance.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource. FrameworkInitialize hands it to SetStringResourcePointer
    ''' so that CreateResourceBasedLiteralControl can cut literal markup out of it by offset and
    ''' length.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the two files the page depends on, added to each response in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Sets the path the page reports as its own; the two dependency entries below name this
        ' same .aspx and its code file.
        Me.AppRelativeVirtualPath = "~/PAssessment/AssessmentRateIncreaseList.aspx"
        ' Only the first instance constructed does the setup. Later instances skip it and use the
        ' Shared values as they stand.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' New String(1) allocates two slots, indexes 0 and 1, one for each dependency file.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/PAssessment/AssessmentRateIncreaseList.aspx"
            dependencies(1) = "~/PAssessment/AssessmentRateIncreaseList.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' Set last, so the flag turns True only after both Shared fields have been filled.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False turns off automatic wiring of Page_Load-style methods by name, so page
    ''' events reach code only through handlers that are attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim target As ScriptManager = New ScriptManager()
        ' Storing the instance in the inherited field is what lets page code refer to
        ' ScriptManager1 by name. The same pattern repeats in each builder below that names a
        ' field.
        Me.ScriptManager1 = target
        target.ID = "ScriptManager1"
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal ctrl As Control)
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim target As UpdateProgress = New UpdateProgress()
        Me.divLoadMessage = target
        ' The template is stored as a builder delegate, so __BuildControl__control2 runs only when
        ' the UpdateProgress instantiates its template, not here. No associated panel ID is set,
        ' so it reacts to asynchronous postbacks from any update panel on the page.
        target.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        target.ID = "divLoadMessage"
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlrdoCash() As RadioButton
        Dim target As RadioButton = New RadioButton()
        Me.rdoCash = target
        target.TemplateControl = Me
        ' ApplyStyleSheetSkin runs before the properties below, so any stylesheet-theme skin is
        ' applied first and these explicit settings override it. Every builder here that calls it
        ' keeps the same order.
        target.ApplyStyleSheetSkin(Me)
        ' AutoPostBack makes a change of selection post back at once. Because the radio sits
        ' inside the update panel, that postback is asynchronous and refreshes only the panel.
        target.AutoPostBack = True
        ' The shared group name ties this button to rdoCrInsu, so the browser lets only one of the
        ' two be selected.
        target.GroupName = "CaCr"
        ' Cash is the starting selection, which matches the cash note first placed in lblData.
        target.Checked = True
        target.ToolTip = "Click to View Cash Mode List"
        target.Text = "Cash"
        target.ID = "rdoCash"
        ' The Style attribute is written as raw text, outside the control's style properties, and
        ' renders exactly as given.
        CType(target, IAttributeAccessor).SetAttribute("Style", "background-color: rgb(176, 177, 174);" & vbCrLf & "                        padding: 5px; cursor: pointer")
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlrdoCrInsu() As RadioButton
        Dim target As RadioButton = New RadioButton()
        Me.rdoCrInsu = target
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.AutoPostBack = True
        ' Same group as rdoCash; this one starts unchecked, so the page opens on the cash list.
        target.GroupName = "CaCr"
        CType(target, IAttributeAccessor).SetAttribute("Style", "margin-left: 24px; background-color: rgb(176, 177, 174);" & vbCrLf & "                        padding: 5px; cursor: pointer")
        target.ToolTip = "Click to View Credit/Insurance Mode List"
        target.Text = "Credit/Insurance"
        target.ID = "rdoCrInsu"
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblData() As Label
        Dim target As Label = New Label()
        Me.lblData = target
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lblData"
        CType(target, IAttributeAccessor).SetAttribute("Style", "margin-left: 5%; float: left;position:absolute; color: rgb(33, 50, 169);" & vbCrLf & "                        font-size: 12px; font-weight: bold;")
        ' The label starts with the cash list's note; the radios' handlers set the note of the
        ' list they show.
        target.Text = "Based on probable amount in hospital by doctor"
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrint() As HtmlButton
        Dim target As HtmlButton = New HtmlButton()
        Me.btnPrint = target
        target.TemplateControl = Me
        ' type="button" stops the browser from treating the button as a form submit, so a click
        ' does not post the form back on its own.
        CType(target, IAttributeAccessor).SetAttribute("type", "button")
        target.ID = "btnPrint"
        CType(target, IAttributeAccessor).SetAttribute("style", "font-size: small; float: right;" & vbCrLf & "                        margin-right: -1px;")
        CType(target, IAttributeAccessor).SetAttribute("title", "Print Schedule")
        CType(target, IAttributeAccessor).SetAttribute("class", "NewButton")
        Dim parser As IParserAccessor = CType(target, IParserAccessor)
        ' The image and caption become the button's inner content; the image src is relative to
        ' the page's folder.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <img src=""../Img/Print.png"">Print List"))
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal ctrl As TableItemStyle)
        ' Row, alternating-row and header styles each get their own builder, but all three set the
        ' same 30-pixel height.
        ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal ctrl As TableItemStyle)
        ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal ctrl As TableItemStyle)
        ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal ctrl As PagerSettings)
        ' The pager shows numbered page links plus First and Last links. With 15 rows per page, 40
        ' rows give three pages of 15, 15 and 10 rows.
        ctrl.Mode = PagerButtons.NumericFirstLast
        ctrl.FirstPageText = "First"
        ctrl.NextPageText = "Next"
        ctrl.PreviousPageText = "Prev."
        ctrl.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal ctrl As TableItemStyle)
        ' The pager row takes the "pgr" CSS class instead of inline settings.
        ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lblSl"
        ' The handler runs when the row binds, and that is when Text is filled from the row's data
        ' item.
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control12
        Return target
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        ' Eval reads Sl_No from the row currently binding and converts it to text with the current
        ' culture, so a numeric value is formatted by that culture's rules.
        target.Text = Convert.ToString(Me.Eval("Sl_No"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control12()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' Passing Nothing as the extractor means that two-way value extraction yields nothing for
        ' this column.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
        field.HeaderText = "Sl#"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lblPt_Name"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control15
        Return target
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        ' When there is no current data item, assignment is skipped and the label keeps its
        ' existing Text, which is empty for a new control.
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("PTC_PTNAME"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control15()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control14(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lblPt_Name"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("PTC_PTNAME") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' Pairs the row builder with the extractor, so the grid can both render this column and
        ' collect its value back from a row.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control14))
        field.HeaderText = "Patient Name"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_PtId"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control18
        Return target
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("PT_NO"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control18()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control17(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_PtId"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("PT_NO") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control17))
        field.HeaderText = "Patient ID"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_IpNo"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control21
        Return target
    End Function

    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("IP_NO"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control21()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control20(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_IpNo"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("IP_NO") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control20), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control20))
        field.HeaderText = "IP#"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_AssDate"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control24
        Return target
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        ' The raw PAD_ASMTDATE is converted to a Date with CDate and passed, together with the
        ' "dd/MM/yyyy" pattern, to GenFunction.GetDateString. A new GenFunction is created for
        ' each row that binds.
        target.Text = Convert.ToString((New GenFunction()).GetDateString(CDate(Me.Eval("PAD_ASMTDATE")), "dd/MM/yyyy"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlInputHidden
        Dim target As HtmlInputHidden = New HtmlInputHidden()
        target.TemplateControl = Me
        target.ID = "hidAsseCode"
        ' Renders as a hidden input that carries the row's code to the browser and back with the
        ' form.
        CType(target, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control25
        Return target
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        If Me.Page.GetDataItem() IsNot Nothing Then
            ' The row's PAN_CODE goes into the hidden input rather than a visible label. The
            ' button column binds the same field as its command argument.
            target.Value = Convert.ToString(Me.Eval("PAN_CODE"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal ctrl As Control)
        ' The date column's cell holds two controls: the visible date label and the hidden code
        ' input.
        Dim dateLabel As Label
        Dim hidden As HtmlInputHidden
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        dateLabel = Me.__BuildControl__control24()
        parser.AddParsedSubObject(dateLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        hidden = Me.__BuildControl__control25()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control23(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim hidden As HtmlInputHidden = CType(container.FindControl("hidAsseCode"), HtmlInputHidden)
        values = New OrderedDictionary()
        If hidden IsNot Nothing Then
            values("PAN_CODE") = hidden.Value
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control23), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control23))
        field.HeaderText = "Ass. Date"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_RmCat"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control28
        Return target
    End Function

    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("RCC_DESC"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control28()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control27(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_RmCat"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("RCC_DESC") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control27))
        field.HeaderText = "Room Category"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_AssPending"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control31
        Return target
    End Function

    ''' <summary>
    ''' Fills the status label from AssStatDesc; as in the other columns, nothing is assigned when
    ''' no row is current.
    ''' </summary>
    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("AssStatDesc"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control31()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control30(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_AssPending"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("AssStatDesc") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control30), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control30))
        field.HeaderText = "Ass. Status"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_AssTotal"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control34
        Return target
    End Function

    ''' <summary>
    ''' Binds PAN_TOTAL for the Ass.Total column, which is hidden below.
    ''' </summary>
    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("PAN_TOTAL"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control34()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control33(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_AssTotal"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("PAN_TOTAL") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control33), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control33))
        field.HeaderText = "Ass.Total"
        ' A hidden column stays in the Columns collection and keeps its index, but its cells are
        ' not rendered.
        field.Visible = False
        ' The same class goes on both header and item cells, so both are styled alike. The three
        ' visible amount columns that follow do the same.
        field.HeaderStyle.CssClass = "TdTextAlign"
        field.ItemStyle.CssClass = "TdTextAlign"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_ApprAMt"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control37
        Return target
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("ApprAmt"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control37()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control36(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_ApprAMt"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("ApprAmt") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As TemplateField
        ' Approved amount column, bound from ApprAmt, with header and cells both carrying
        ' TdTextAlign.
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control36), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control36))
        field.HeaderText = "Approved Amt"
        field.HeaderStyle.CssClass = "TdTextAlign"
        field.ItemStyle.CssClass = "TdTextAlign"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_AssEsti"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control40
        Return target
    End Function

    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = Convert.ToString(Me.Eval("PAN_ESTAMOUNT"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control40()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control39(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_AssEsti"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("PAN_ESTAMOUNT") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control39), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control39))
        field.HeaderText = "Ass.Estimated Amt"
        field.HeaderStyle.CssClass = "TdTextAlign"
        field.ItemStyle.CssClass = "TdTextAlign"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As Label
        Dim target As Label = New Label()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "lbl_AprxAmt"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control43
        Return target
    End Function

    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        If Me.Page.GetDataItem() IsNot Nothing Then
            ' Cur_AprAmt feeds the "Current Approximate Amt" column; the text conversion uses the
            ' current culture, as for the other amounts.
            target.Text = Convert.ToString(Me.Eval("Cur_AprAmt"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal ctrl As Control)
        Dim child As Label
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control43()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control42(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim lbl As Label = CType(container.FindControl("lbl_AprxAmt"), Label)
        values = New OrderedDictionary()
        If lbl IsNot Nothing Then
            values("Cur_AprAmt") = lbl.Text
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control42), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control42))
        field.HeaderText = "Current Approximate Amt"
        field.HeaderStyle.CssClass = "TdTextAlign"
        field.ItemStyle.CssClass = "TdTextAlign"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As ImageButton
        Dim target As ImageButton = New ImageButton()
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        CType(target, IAttributeAccessor).SetAttribute("Style", "margin-left: 28px;")
        ' The image is given through a raw src attribute, not through ImageUrl.
        CType(target, IAttributeAccessor).SetAttribute("src", "../img/view.png")
        target.ToolTip = "New Assessment"
        target.CssClass = "NewButton"
        ' A click posts back and bubbles up to the grid as a row command named "NewAss", with the
        ' row's PAN_CODE, bound below, as the command argument.
        target.CommandName = "NewAss"
        target.ID = "btnNewAssessment"
        AddHandler target.DataBinding, AddressOf Me.__DataBinding__control46
        Return target
    End Function

    Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As ImageButton = CType(sender, ImageButton)
        If Me.Page.GetDataItem() IsNot Nothing Then
            ' If no data item is current, the argument stays empty and the command carries no
            ' code.
            target.CommandArgument = Convert.ToString(Me.Eval("PAN_CODE"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(ByVal ctrl As Control)
        Dim child As ImageButton
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        child = Me.__BuildControl__control46()
        parser.AddParsedSubObject(child)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control45(ByVal container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim button As ImageButton = CType(container.FindControl("btnNewAssessment"), ImageButton)
        values = New OrderedDictionary()
        If button IsNot Nothing Then
            values("PAN_CODE") = button.CommandArgument
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control45), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control45))
        ' Blank header, since this column holds only the per-row button.
        field.HeaderText = ""
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal ctrl As DataControlFieldCollection)
        Dim field As TemplateField
        field = Me.__BuildControl__control10()
        ctrl.Add(field)
        field = Me.__BuildControl__control13()
        ctrl.Add(field)
        field = Me.__BuildControl__control16()
        ctrl.Add(field)
        field = Me.__BuildControl__control19()
        ctrl.Add(field)
        field = Me.__BuildControl__control22()
        ctrl.Add(field)
        field = Me.__BuildControl__control26()
        ctrl.Add(field)
        field = Me.__BuildControl__control29()
        ctrl.Add(field)
        field = Me.__BuildControl__control32()
        ctrl.Add(field)
        field = Me.__BuildControl__control35()
        ctrl.Add(field)
        field = Me.__BuildControl__control38()
        ctrl.Add(field)
        field = Me.__BuildControl__control41()
        ctrl.Add(field)
        field = Me.__BuildControl__control44()
        ctrl.Add(field)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdRateIncGrid() As GridView
        Dim target As GridView = New GridView()
        Me.grdRateIncGrid = target
        target.TemplateControl = Me
        target.ApplyStyleSheetSkin(Me)
        target.ID = "grdRateIncGrid"
        target.CssClass = "CommonTable"
        target.BorderStyle = BorderStyle.None
        target.CellPadding = 10
        ' With paging on and 15 rows per page, page 2 (PageIndex 1) shows rows 15 through 29 of
        ' the bound list.
        target.PageSize = 15
        target.AllowPaging = True
        ' Automatic columns are off, so only the template fields added by __BuildControl__control9
        ' appear, whatever other fields the data source carries.
        target.AutoGenerateColumns = False
        CType(target, IAttributeAccessor).SetAttribute("Style", "margin-top: 5px")
        target.GridLines = GridLines.None
        target.Width = New Unit(99.0R, UnitType.Percentage)
        Me.__BuildControl__control4(target.RowStyle)
        Me.__BuildControl__control5(target.AlternatingRowStyle)
        Me.__BuildControl__control6(target.HeaderStyle)
        Me.__BuildControl__control7(target.PagerSettings)
        Me.__BuildControl__control8(target.PagerStyle)
        ' Columns are added after the styles and pager settings. All of this runs at construction,
        ' before any data is bound.
        Me.__BuildControl__control9(target.Columns)
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal ctrl As Control)
        Dim cashButton As RadioButton
        Dim creditButton As RadioButton
        Dim dataLabel As Label
        Dim printButton As HtmlButton
        Dim grid As GridView
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        ' The leading markup is cut from the shared string resource by offset and length. The
        ' later slice starts where this one ends, so the two cover adjoining ranges.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1102, True))
        cashButton = Me.__BuildControlrdoCash()
        parser.AddParsedSubObject(cashButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        creditButton = Me.__BuildControlrdoCrInsu()
        parser.AddParsedSubObject(creditButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        dataLabel = Me.__BuildControllblData()
        parser.AddParsedSubObject(dataLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                 "))
        printButton = Me.__BuildControlbtnPrint()
        parser.AddParsedSubObject(printButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1102, 478, True))
        grid = Me.__BuildControlgrdRateIncGrid()
        parser.AddParsedSubObject(grid)
        ' These closing tags end divs that were opened in the resource markup, so the two have to
        ' stay in step.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdMessage() As UpdatePanel
        Dim target As UpdatePanel = New UpdatePanel()
        Me.updMessage = target
        ' The content template is stored as a delegate and instantiated by the panel. With default
        ' settings, postbacks from controls inside it, such as the radios, refresh it
        ' asynchronously.
        target.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        target.ID = "updMessage"
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDischargeRequest() As HtmlForm
        Dim target As HtmlForm = New HtmlForm()
        Me.DischargeRequest = target
        target.ID = "DischargeRequest"
        Dim scriptManager As ScriptManager
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = CType(target, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The ScriptManager is added before the progress control and the panel, which need it on
        ' the page when they initialize; moving it after them breaks both.
        scriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          "))
        progress = Me.__BuildControldivLoadMessage()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        panel = Me.__BuildControlupdMessage()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <!--SummaryDiv""-->" & vbCrLf & "    "))
        Return target
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As passessment_assessmentrateincreaselist_aspx)
        ' Culture is initialized before any control exists, so the CurrentCulture conversions made
        ' later during binding use the request's culture settings.
        Me.InitializeCulture()
        Dim form As HtmlForm
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        ' The markup before the form comes from the resource, starting where the panel's second
        ' slice ends: 1102 + 478 = 1580.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1580, 5381, True))
        form = Me.__BuildControlDischargeRequest()
        parser.AddParsedSubObject(form)
        ' Closing body and html tags follow the form, completing the document that began in the
        ' resource markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer has to be set before the tree is built, because every resource-based literal
        ' reads from it.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Ties the response to the two files, so an output-cached copy of the page is dropped when
        ' either file changes.
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation for the form, query string and cookies. The checks run when
        ' those collections are first read, which during postback handling happens after this
        ' point.
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -118381315
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
