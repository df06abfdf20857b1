Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_antenatalnotes_aspx
    Inherits Global.EMR_AntenatalNotes

    ''' <summary>
    ''' Creates the single-line input for txtDymenorrhoea and stores it in the page field before
    ''' configuring it, so the field and the returned object are the same instance with the ID and
    ''' attributes set below.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDymenorrhoea() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtDymenorrhoea = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDymenorrhoea"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        ' MaxLength 25 is rendered as the maxlength attribute, so the browser stops input after 25
        ' characters.
        ctrl.MaxLength = 25
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the Yes choice for the menstrual bleeding list. Its value "Y" is what the list
    ''' reports as SelectedValue when the item is chosen, and "Yes" is only the visible label.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildMenstrualBleedingYes() As ListItem
        Dim item As New ListItem()
        item.Value = "Y"
        item.Text = "Yes"
        Return item
    End Function

    ''' <summary>
    ''' Builds the No choice with value "N" and marks it Selected, so a fresh form shows No already
    ''' chosen and the list reports "N" unless the user changes it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildMenstrualBleedingNo() As ListItem
        Dim item As New ListItem()
        item.Value = "N"
        item.Selected = True
        item.Text = "No"
        Return item
    End Function

    ''' <summary>
    ''' Fills the given collection in a fixed order, Yes then No, so index 0 holds "Y" and index 1
    ''' holds "N". With only the second item preselected, SelectedIndex starts at 1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildMenstrualBleedingItems(ByVal items As ListItemCollection)
        Dim yesItem As ListItem = BuildMenstrualBleedingYes()
        items.Add(yesItem)
        Dim noItem As ListItem = BuildMenstrualBleedingNo()
        ' Nothing here clears the collection first, so calling this twice on the same list would
        ' add a second pair of Y and N items.
        items.Add(noItem)
    End Sub

    ''' <summary>
    ''' Builds the Yes/No radio list for menstrual bleeding. It assigns the field first, applies the
    ''' skin, sets the ID and horizontal layout, and then loads the two items through
    ''' BuildMenstrualBleedingItems.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlMenstrualBleeding() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rbtnlMenstrualBleeding = ctrl
        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies any stylesheet-theme skin for RadioButtonList to this
        ' control. Because it runs before the properties below, a later assignment here overrides
        ' a skin value for the same property.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbtnlMenstrualBleeding"
        ' Horizontal layout places the items side by side in insertion order, so Yes appears
        ' before No.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ' The default selection of "N" comes from the item built in BuildMenstrualBleedingNo, not
        ' from any setting on the list.
        BuildMenstrualBleedingItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Follows the same pattern as the menstrual bleeding Yes item: value "Y", label "Yes" and not
    ''' preselected, here for the coital bleeding list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildCoitlableedingYes() As ListItem
        Dim item As New ListItem()
        item.Value = "Y"
        item.Text = "Yes"
        Return item
    End Function

    ''' <summary>
    ''' Coital bleeding No item with value "N". It is preselected, so the list starts answered as
    ''' No.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildCoitlableedingNo() As ListItem
        Dim item As New ListItem()
        item.Value = "N"
        item.Selected = True
        item.Text = "No"
        Return item
    End Function

    ''' <summary>
    ''' Adds the coital bleeding items in the order Yes then No, matching the order used by the
    ''' other two bleeding lists.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildCoitlableedingItems(ByVal items As ListItemCollection)
        Dim yesItem As ListItem = BuildCoitlableedingYes()
        items.Add(yesItem)
        Dim noItem As ListItem = BuildCoitlableedingNo()
        items.Add(noItem)
    End Sub

    ''' <summary>
    ''' Builds rbtnlCoitlableeding with the same steps as the menstrual bleeding list: assign the
    ''' field, apply the skin, set the ID and horizontal layout, then add the Y and N items.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlCoitlableeding() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rbtnlCoitlableeding = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbtnlCoitlableeding"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        BuildCoitlableedingItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Yes item for rbtnlMenipausalbleeding, with value "Y" and not selected by default.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildMenipausalbleedingYes() As ListItem
        Dim item As New ListItem()
        item.Value = "Y"
        item.Text = "Yes"
        Return item
    End Function

    ''' <summary>
    ''' No item for the same list, with value "N" and preselected. This matches the default of the
    ''' other two bleeding lists.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildMenipausalbleedingNo() As ListItem
        Dim item As New ListItem()
        item.Value = "N"
        item.Selected = True
        item.Text = "No"
        Return item
    End Function

    ''' <summary>
    ''' Adds Yes then No to the collection passed in. The caller supplies the list's Items, so the
    ''' items belong to that list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildMenipausalbleedingItems(ByVal items As ListItemCollection)
        Dim yesItem As ListItem = BuildMenipausalbleedingYes()
        items.Add(yesItem)
        Dim noItem As ListItem = BuildMenipausalbleedingNo()
        items.Add(noItem)
    End Sub

    ''' <summary>
    ''' Builds the third horizontal Yes/No list, rbtnlMenipausalbleeding, using the same order of
    ''' steps. As a result, all three bleeding lists start with "N" selected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlMenipausalbleeding() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rbtnlMenipausalbleeding = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbtnlMenipausalbleeding"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        BuildMenipausalbleedingItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the txtphyexmdate input at 10% width. Unlike txtDymenorrhoea it sets no MaxLength, so
    ''' nothing here limits how much text it accepts.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtphyexmdate() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtphyexmdate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtphyexmdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:10%;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkHeadNeckthyroid, setting the type attribute explicitly and giving it the class
    ''' "clscheckbox", which every checkbox in this class shares.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkHeadNeckthyroid() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkHeadNeckthyroid = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkHeadNeckthyroid"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtHeadNeck as a multi-line field that starts disabled. Browsers do not submit
    ''' disabled fields, so its text reaches the server only if the field is enabled on the client
    ''' before the form is posted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHeadNeck() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtHeadNeck = ctrl
        ctrl.TemplateControl = Me
        ' Setting Disabled on the server renders the disabled attribute, which also stops the user
        ' from typing until something re-enables the field.
        ctrl.Disabled = True
        ctrl.ID = "txtHeadNeck"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        ' maxlength is written as a raw attribute because HtmlTextArea has no MaxLength property.
        ' The 2000-character limit is applied by browsers that honour maxlength on textarea.
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkENT with the same type and class as the other examination checkboxes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkENT() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkENT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkENT"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtENT with the settings every examination textarea in this class uses: disabled at
    ''' start, class "clstextarea", 97% width and a 2000-character maxlength.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtENT() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtENT = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtENT"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkTeeth. As with any HTML checkbox, its value is posted only when it is ticked, so
    ''' an unticked box sends nothing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkTeeth() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkTeeth = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkTeeth"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtTeeth as a disabled textarea with a 2000-character limit, set up the same way as
    ''' txtENT.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTeeth() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtTeeth = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtTeeth"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkBreastNipple, which has the same type and class as the other checkboxes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkBreastNipple() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkBreastNipple = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkBreastNipple"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtBreastNipple, a disabled textarea at 97% width with a 2000-character limit.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBreastNipple() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtBreastNipple = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtBreastNipple"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkRespiratorySystem. Its ID differs from that of the textarea built next,
    ''' txtRespiratory.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkRespiratorySystem() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkRespiratorySystem = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkRespiratorySystem"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtRespiratory, which starts disabled and has a 2000-character limit.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRespiratory() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtRespiratory = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtRespiratory"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkAbdomen with class "clscheckbox".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkAbdomen() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkAbdomen = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkAbdomen"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtAbdomen with the shared disabled textarea settings.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAbdomen() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtAbdomen = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtAbdomen"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkCytology with the same type and class as the other checkboxes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkCytology() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkCytology = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkCytology"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtCytology, which starts disabled and is capped at 2000 characters by the browser.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCytology() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtCytology = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtCytology"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkNeurological with class "clscheckbox".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkNeurological() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkNeurological = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkNeurological"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' The field and ID are spelled txtNeuorological, which differs from chkNeurological. Any
    ''' lookup by ID has to use this exact spelling to find the control.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNeuorological() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtNeuorological = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtNeuorological"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkHeart with the shared checkbox type and class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkHeart() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkHeart = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkHeart"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtheartVascular with the shared disabled textarea settings. Its ID is not derived
    ''' from chkHeart, so the two IDs do not follow one naming pattern.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtheartVascular() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtheartVascular = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtheartVascular"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkVulva with class "clscheckbox".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkVulva() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkVulva = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkVulva"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtVulva, a disabled textarea with a 2000-character limit.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtVulva() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtVulva = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtVulva"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkVagina with the shared checkbox settings.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkVagina() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkVagina = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkVagina"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtVagina, which starts disabled, has 97% width and a 2000-character limit.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtVagina() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtVagina = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtVagina"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkFornices with class "clscheckbox".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkFornices() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkFornices = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkFornices"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets maxlength before style, unlike the other textareas. The order of the attributes does
    ''' not change how they behave, so this field has the same limits.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFornices() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtFornices = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtFornices"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkUterus with the shared checkbox type and class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkUterus() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkUterus = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkUterus"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' The field and ID are spelled txtuterus with a lower-case u, unlike chkUterus. References to
    ''' it by ID need this exact spelling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtuterus() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtuterus = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtuterus"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkCervix with class "clscheckbox".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkCervix() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkCervix = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkCervix"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtCervix with the shared disabled textarea settings.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCervix() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtCervix = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtCervix"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds chkAdnexa with the same type and class as the other checkboxes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkAdnexa() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkAdnexa = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkAdnexa"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtAdnexa, which starts disabled and is capped at 2000 characters like every other
    ''' examination textarea here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAdnexa() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtAdnexa = ctrl
        ctrl.TemplateControl = Me
        ctrl.Disabled = True
        ctrl.ID = "txtAdnexa"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds txtDate at 20% width with a readonly attribute, so the user cannot type into it.
    ''' Unlike a disabled field, a read-only input is still submitted with the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDate() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 20%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        Return ctrl
    End Function
End Class
End Namespace
