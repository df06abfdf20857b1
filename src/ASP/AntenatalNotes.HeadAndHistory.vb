' Builds the server-side control tree for the antenatal notes page's head and the first part of
' its history form: page metadata, stylesheet links, a script manager, a progress indicator, and
' inputs for obstetric, menstrual and general history. The constructor runs first. For the first
' instance only, it loads the shared string resource and the file dependency list that later
' builders use. Each builder function creates one control, stores it in the page field of the same
' name so page code reaches that same instance, sets its ID and attributes, and returns it to its
' caller. List items and template contents come from small helper builders that their parents call
' in a fixed order, and that order is the order in which the markup renders.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class emr_antenatalnotes_aspx
    Inherits EMR_AntenatalNotes
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every instance of the page class. Once it is True, later instances skip reading
    ''' the resource and the dependencies, so those two fields must be filled before it is set.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the page's string resource, read once. CreateResourceBasedLiteralControl cuts static
    ''' markup out of it by offset and length, so it must be loaded before any builder that calls
    ''' that method runs.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the markup file and its code file, kept shared so that all instances reuse
    ''' one list.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the page's path and, for the first instance only, loads the shared fields. The debugger
    ''' steps over it, as over every method marked DebuggerNonUserCode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Assigned on every construction, unlike the shared fields, because each new page object
        ' starts without a path.
        Me.AppRelativeVirtualPath = "~/EMR/AntenatalNotes.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/EMR/AntenatalNotes.aspx"
            dependencies(1) = "~/EMR/AntenatalNotes.aspx.vb"
            ' The array holds app-relative paths: index 0 is the markup file and index 1 is its
            ' code file.
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            ' Set last, so an exception in ReadStringResource or GetWrappedFileDependencies leaves
            ' the flag False and the next instance tries again.
            __initialized = True
        End If
        ' Sits outside the guard, so it is applied every time this page is constructed.
        ' ScriptTimeout is measured in seconds.
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overloads Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' Returning False means ASP.NET does not wire Page_Load and similar handlers by their
            ' names. Page event handlers must be attached explicitly, for example with Handles
            ' clauses.
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlMeta
        Dim result As HtmlMeta
        Dim ctrl As New HtmlMeta()
        ' http-equiv is written as a raw attribute through IAttributeAccessor. Together with
        ' Content on the next line, it declares UTF-8 for the rendered page.
        CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
        ctrl.Content = "text/html; charset=utf-8"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlTitle
        Dim result As HtmlTitle
        Dim ctrl As New HtmlTitle()
        Dim parser As IParserAccessor = ctrl
        ' The title text is added as a literal child, so it renders verbatim between the title
        ' tags.
        parser.AddParsedSubObject(New LiteralControl("Antenatal Notes"))
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim result As HtmlLink
        Dim ctrl As New HtmlLink()
        ' The href is relative to the page's folder ~/EMR, so ../css points at the site-level css
        ' folder.
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim result As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim result As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../CSS/NSStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim result As HtmlLink
        Dim ctrl As New HtmlLink()
        ' Unlike the other links, this one gets only rel and no type attribute.
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As HtmlLink
        Dim result As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim result As HtmlHead
        ' The string passed in is the tag name that the control renders.
        Dim ctrl As New HtmlHead("head")
        Dim meta As HtmlMeta = __BuildControl__control3()
        Dim title As HtmlTitle
        Dim styleLink As HtmlLink, recordLink As HtmlLink, nsLink As HtmlLink, jqueryLink As HtmlLink, recordLink2 As HtmlLink
        Dim parser As IParserAccessor = ctrl
        ' Children are added in the order they render: meta, title, then the five stylesheet
        ' links. Under the CSS cascade, rules in later sheets win ties against earlier ones.
        parser.AddParsedSubObject(meta)
        title = __BuildControl__control4()
        parser.AddParsedSubObject(title)
        styleLink = __BuildControl__control5()
        parser.AddParsedSubObject(styleLink)
        recordLink = __BuildControl__control6()
        parser.AddParsedSubObject(recordLink)
        nsLink = __BuildControl__control7()
        parser.AddParsedSubObject(nsLink)
        jqueryLink = __BuildControl__control8()
        parser.AddParsedSubObject(jqueryLink)
        recordLink2 = __BuildControl__control9()
        parser.AddParsedSubObject(recordLink2)
        ' Appends a block of static markup taken from the shared string resource, starting at
        ' offset 0 and running 6517 characters. The last argument marks the text as ASCII-only.
        ' Both numbers must match the resource's contents exactly.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 6517, True))
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim result As ScriptManager
        Dim ctrl As New ScriptManager()
        ' The control is stored in the page field before its ID is set, so page code refers to
        ' this very instance. An UpdateProgress on the page needs a ScriptManager to work.
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' This is the template body: a single literal holding the wait-message div with an inline
        ' top offset of 40px. The CRLFs and spaces reproduce the markup's whitespace.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdateProgress1() As UpdateProgress
        Dim result As UpdateProgress
        Dim ctrl As New UpdateProgress()
        updateProgress1 = ctrl
        ' The template is not built here. The delegate runs only when the UpdateProgress creates
        ' its content, which it shows while an asynchronous postback is pending.
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        ctrl.ID = "updateProgress1"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim result As ListItem
        Dim ctrl As New ListItem()
        ctrl.Value = "N"
        ' Selected makes New the default choice on first render. N and C are the values posted
        ' back to the server.
        ctrl.Selected = True
        ctrl.Text = "New"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim result As ListItem
        Dim ctrl As New ListItem()
        ctrl.Value = "C"
        ctrl.Text = "Continues"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlselCoursestatus() As HtmlSelect
        Dim result As HtmlSelect
        Dim ctrl As New HtmlSelect()
        selCoursestatus = ctrl
        ' TemplateControl ties the control to this page. Every form builder below repeats this
        ' step.
        ctrl.TemplateControl = Me
        ctrl.ID = "selCoursestatus"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 2%; width: 80%;")
        Dim newItem As ListItem = __BuildControl__control12()
        Dim continuesItem As ListItem
        Dim parser As IParserAccessor = ctrl
        ' Items render in the order they are added, so New appears before Continues.
        parser.AddParsedSubObject(newItem)
        continuesItem = __BuildControl__control13()
        parser.AddParsedSubObject(continuesItem)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtGravida() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtGravida = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtGravida"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; margin-left: 2%;")
        ' MaxLength renders as the maxlength attribute, which only the browser enforces. Nothing
        ' in this code checks length on the server, and Gravida and Para take any ten characters.
        ctrl.MaxLength = 10
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPara() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPara = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPara"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; margin-left: 1%;")
        ctrl.MaxLength = 10
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtlivebirth() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtlivebirth = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtlivebirth"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; margin-left: 1%;")
        ctrl.MaxLength = 2
        ' The handler returns numOnly's result, and a false return from onkeypress cancels that
        ' keystroke. Combined with MaxLength 2, the field accepts at most two typed characters,
        ' for example 12.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxttotabortions() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txttotabortions = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txttotabortions"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; margin-left: 1%;")
        ctrl.MaxLength = 2
        ' Same two-character limit and keystroke filter as live births, which the count fields
        ' below also share.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtEctopic() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtEctopic = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtEctopic"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; margin-left: 1%;")
        ctrl.MaxLength = 2
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStillbirths() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtStillbirths = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtStillbirths"
        ' Has no margin-left, unlike the other fields in this row.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ctrl.MaxLength = 2
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtmenarcheyear() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtmenarcheyear = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtmenarcheyear"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 4%; width: 53%;")
        ' MaxLength is 6 and there is no keystroke filter, so any six characters are accepted.
        ctrl.MaxLength = 6
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtprevCycles() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtprevCycles = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtprevCycles"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 2%; width: 52%;")
        ' HtmlTextArea has no MaxLength property here, so the limit of 25 is written as a raw
        ' maxlength attribute.
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "25")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMaritalYear() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtMaritalYear = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtMaritalYear"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 2%; width: 39%;")
        ' Four characters with the numOnly filter, which is enough room for a four-digit year.
        ctrl.MaxLength = 4
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLMP() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtLMP = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtLMP"
        ' An empty value renders readonly as a bare attribute. The browser blocks typing but still
        ' posts the value, unlike the disabled fields further down.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 20%; width: 53%;")
        ' The class is only a hook: what Mandatory means comes from stylesheet or script rules
        ' that select it.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtEstimated() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtEstimated = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtEstimated"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 40%;")
        ' Carries two space-separated classes, so rules or scripts that select either datepick or
        ' Mandatory apply to this field.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "datepick Mandatory")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim result As ListItem
        Dim ctrl As New ListItem()
        ctrl.Value = "Y"
        ' Yes is preselected, so the list posts Y unless the user picks No.
        ctrl.Selected = True
        ctrl.Text = "Yes"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim result As ListItem
        Dim ctrl As New ListItem()
        ctrl.Value = "N"
        ctrl.Text = "No"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control15()
        ' Yes is added first, which makes it index 0 in Items.
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control16()
        __ctrl.Add(noItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlconfident() As RadioButtonList
        Dim result As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rbtnlconfident = ctrl
        ctrl.TemplateControl = Me
        ' Applied before the ID and the other properties are set, so values assigned afterwards
        ' override any values from the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbtnlconfident"
        ' Horizontal puts the two options side by side instead of stacking them.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ' HTML attribute names are case-insensitive, so the capital S still renders as a working
        ' style attribute.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top:-2%;")
        ' Items go straight into the Items collection through a helper, instead of through
        ' IParserAccessor as with the select above.
        __BuildControl__control14(ctrl.Items)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkUS() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkUS = ctrl
        ctrl.TemplateControl = Me
        ' The attribute type is set explicitly even though HtmlInputCheckBox already renders as a
        ' checkbox.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkUS"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left:8%;vertical-align:middle;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUS() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtUS = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        ctrl.ID = "txtUS"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 5%; width: 40%;")
        ' Disabled renders the disabled attribute. Browsers do not post disabled inputs, so the
        ' server receives no value for this field while it stays disabled.
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "datepick")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkRevisedEDD() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkRevisedEDD = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkRevisedEDD"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left:1%;vertical-align:middle;")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRevised() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtRevised = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        ctrl.ID = "txtRevised"
        ' Same as the ultrasound date: disabled and read-only, so no value is posted while it
        ' stays disabled.
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 2%; width:23%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "datepick")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtneonataldeath() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtneonataldeath = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtneonataldeath"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        ' Setting MaxLength after the handler, rather than before, makes no difference to the
        ' rendered attributes.
        ctrl.MaxLength = 2
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtheavybirthweight() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtheavybirthweight = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtheavybirthweight"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ' numDotOnly also allows one decimal point. MaxLength 7 leaves room for a weight such as
        ' 1234.56.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 7
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxttotalpregnancies() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txttotalpregnancies = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txttotalpregnancies"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        ' A two-character limit keeps the count to at most 99.
        ctrl.MaxLength = 2
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtlowestbirthweight() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtlowestbirthweight = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtlowestbirthweight"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ' Uses the same filter and length as the heaviest birth weight field above.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event)")
        ctrl.MaxLength = 7
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAanemia() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtAanemia = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAanemia"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50%;")
        ' Free text up to 35 characters. The UTI, TORCH infection and others fields use the same
        ' limit.
        ctrl.MaxLength = 35
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUTI() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtUTI = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtUTI"
        ' float:left lets following content flow beside this field, unlike its neighbours.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50%;float:left;")
        ctrl.MaxLength = 35
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTorchInf() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtTorchInf = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtTorchInf"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50%;")
        ctrl.MaxLength = 35
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtOthers() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtOthers = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtOthers"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50%;")
        ctrl.MaxLength = 35
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMicturition() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtMicturition = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtMicturition"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%;")
        ' Free text up to 25 characters. The bowels and flow fields use the same limit.
        ctrl.MaxLength = 25
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtBowels() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtBowels = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtBowels"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ctrl.MaxLength = 25
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFlow() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtFlow = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFlow"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 60%;")
        ' Width is 60% like micturition, while bowels sits at 80%.
        ctrl.MaxLength = 25
        result = ctrl
        Return result
    End Function
End Class
End Namespace
