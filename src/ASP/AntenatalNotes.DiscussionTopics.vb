' Builds the server-side HTML controls for the page's discussion-topics section: one free-text
' counselling area, then a checkbox paired with a companion text area for each topic, and a final
' labour-support checkbox. Each builder creates the control, stores it in the matching page field
' before configuring it, sets the page as its template control, gives it a fixed ID and writes raw
' HTML attributes through IAttributeAccessor, then returns it for the caller to place in the
' control tree. Every companion text area starts disabled with a 70-character browser limit.
' Checkboxes share the class clscheckbox and text areas clstextarea.
Namespace ASP
    Partial Public Class emr_antenatalnotes_aspx
        Inherits Global.EMR_AntenatalNotes

        ''' <summary>
        ''' Builds the genetic counselling text area. It differs from the topic areas below: it is
        ''' enabled, has a fixed 96px height and a placeholder, and allows 2000 characters instead
        ''' of 70.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtGenCounselling() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            ' The field is assigned before any setup, so the page member and the returned control
            ' are the same object and every later setting shows through the field as well.
            Me.txtGenCounselling = ctrl
            ' Makes the page the template that contains this control, so the control belongs to
            ' this page rather than standing alone.
            ctrl.TemplateControl = Me
            ctrl.ID = "txtGenCounselling"
            ' SetAttribute stores the name and value in the control's Attributes, and they render
            ' unchanged in the tag. Width is 97% of the parent, and the height is set only on this
            ' area.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;height: 96px;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Genetic Counselling")
            ' maxlength is passed as the string "2000". It caps typing in the browser only, and
            ' nothing here checks the posted length on the server.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "2000")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the smoking checkbox. The explicit type attribute keeps the rendered input a
        ''' checkbox. The clscheckbox class is the styling hook shared by every checkbox in this
        ''' section.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkSmoking() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkSmoking = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ' The server ID is set after the type. Within a naming container the rendered client
            ' id can carry a prefix, so lookups by this ID must use the same exact spelling and
            ' case.
            ctrl.ID = "chkSmoking"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the smoking companion text area. Disabled renders the HTML disabled attribute, so
        ''' the browser neither accepts typing nor posts the value until the area is enabled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtSmoking() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtSmoking = ctrl
            ctrl.TemplateControl = Me
            ' Disabled is set before the ID. The order does not matter, because both are plain
            ' property writes on a control not yet in the tree.
            ctrl.Disabled = True
            ctrl.ID = "txtSmoking"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            ' Companion areas allow 70 characters. Example: a 71st keystroke is refused by the
            ' browser, but a crafted post is not limited by this attribute.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the alcohol checkbox, paired with txtAlcohol. It has the same structure as the
        ''' smoking checkbox, so only the field and ID differ.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkAlcohol() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkAlcohol = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkAlcohol"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the alcohol companion area. It starts disabled with width 97% and maxlength 70,
        ''' the same settings as txtSmoking.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtAlcohol() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtAlcohol = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtAlcohol"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the drug-use checkbox. The field name and ID both use the lower-case spelling
        ''' "Druguse", and any lookup by ID has to match it exactly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkDruguse() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkDruguse = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkDruguse"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the drug-use companion area. It is disabled at creation, so its text is not part
        ''' of a postback unless something enables it first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtDruguse() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtDruguse = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtDruguse"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the work-plan checkbox. The ID is all lower case, "chkworkplan", unlike most IDs
        ''' in this section.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkworkplan() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkworkplan = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkworkplan"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the work-plan companion area, with ID "txtworkplan" in the same lower-case form
        ''' as its checkbox.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtworkplan() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtworkplan = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtworkplan"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the exercise checkbox. Its ID is lower case, "chkexercise", and is paired by name
        ''' with txtexercise.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkexercise() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkexercise = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkexercise"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the exercise companion area. Like every companion area it gets clstextarea, 97%
        ''' width and a 70-character limit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtexercise() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtexercise = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtexercise"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the coitus checkbox, the same shape as the other topic checkboxes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkCoitus() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkCoitus = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkCoitus"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the coitus companion area. It starts disabled, so an empty or unchanged area adds
        ''' no form value on submit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtCoitus() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtCoitus = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtCoitus"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the rest checkbox, paired by name with txtRest.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkRest() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkRest = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkRest"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the rest companion area, disabled with the shared text-area class and limits.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtRest() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtRest = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtRest"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the travel checkbox with the ID "chkTravel".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkTravel() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkTravel = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkTravel"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the travel companion area. Its style string "width: 97%;" has a space after the
        ''' colon, which CSS reads the same as the later "width:97%;" form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtTravel() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtTravel = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtTravel"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the premature checkbox. The checkbox ID has a capital P ("chkPremature") while
        ''' its companion area uses "txtpremature", so the two IDs differ in case as well as prefix.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkPremature() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkPremature = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkPremature"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the premature companion area. From here on the style is written "width:97%;"
        ''' without a space, and it renders the same width.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtpremature() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtpremature = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtpremature"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the pregnancy-complications checkbox. Its companion area is named
        ''' txtComplications, without the "Preg" part, so pairing code cannot swap the prefix and
        ''' must name both IDs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkPregComplications() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkPregComplications = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkPregComplications"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the complications companion area for chkPregComplications, disabled with a
        ''' 70-character limit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtComplications() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtComplications = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtComplications"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the prenatal-class checkbox with the singular "chkprenatalclass"; its companion
        ''' area uses the plural "txtprenatalclasses".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkprenatalclass() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkprenatalclass = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkprenatalclass"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the prenatal-classes companion area. It is disabled at creation, so it
        ''' contributes no posted value while it stays disabled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtprenatalclasses() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtprenatalclasses = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtprenatalclasses"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the dental-care checkbox with the lower-case ID "chkdentalcare"; its companion is
        ''' "txtDentalCare" in mixed case.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkdentalcare() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkdentalcare = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkdentalcare"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the dental-care companion area, with the same class, width and 70-character limit
        ''' as the other topic areas.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtDentalCare() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtDentalCare = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtDentalCare"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the breastfeeding checkbox. Its field and ID are spelled "chkBrestfeeding", while
        ''' the companion area is "txtBreastfeed", and both must be used exactly as written.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkBrestfeeding() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkBrestfeeding = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkBrestfeeding"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the breastfeeding companion area "txtBreastfeed", disabled at creation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtBreastfeed() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtBreastfeed = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtBreastfeed"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the nutrition checkbox, paired with txtNutrition by a matching suffix.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkNutrition() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkNutrition = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkNutrition"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the nutrition companion area. Its maxlength of 70 is browser-side only, like
        ''' every maxlength in this section.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtNutrition() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtNutrition = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtNutrition"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the diet checkbox, a separate topic from nutrition with its own field and ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkDiet() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkDiet = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkDiet"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the diet companion area. It is disabled, styled by clstextarea and limited to 70
        ''' characters.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtDiet() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtDiet = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtDiet"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the breast-care checkbox, distinct from the breastfeeding pair above, with ID
        ''' "chkBreastCare".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkBreastCare() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkBreastCare = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkBreastCare"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the breast-care companion area "txtBreastCare", with the same settings as the
        ''' other companion areas.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtBreastCare() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtBreastCare = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtBreastCare"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the checkbox with ID "chkFMCounts" (plural, capital C); its companion is
        ''' "txtFMcount" (singular, lower-case c).
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkFMCounts() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkFMCounts = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkFMCounts"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the companion area "txtFMcount". It starts disabled, so its text is not posted
        ''' until the area is enabled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtFMcount() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtFMcount = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtFMcount"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the pain-relief checkbox, paired by matching suffix with txtPainRelief.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkPainRelief() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkPainRelief = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkPainRelief"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the pain-relief companion area, disabled with a 70-character browser limit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPainRelief() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtPainRelief = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtPainRelief"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the delivery-type checkbox, paired with txtDeliveryType.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkDeliveryType() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkDeliveryType = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkDeliveryType"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the delivery-type companion area. It is disabled at creation and styled like the
        ''' other areas through clstextarea and a 97% width.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtDeliveryType() As System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlTextArea()
            Me.txtDeliveryType = ctrl
            ctrl.TemplateControl = Me
            ctrl.Disabled = True
            ctrl.ID = "txtDeliveryType"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clstextarea")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width:97%;")
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "70")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the labour-support checkbox, the last control in this section. Like the others it
        ''' is stored in its page field, tied to the page and given the clscheckbox class before it
        ''' is returned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkLabourSupport() As System.Web.UI.HtmlControls.HtmlInputCheckBox
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox()
            Me.chkLabourSupport = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkLabourSupport"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clscheckbox")
            Return ctrl
        End Function

    End Class
End Namespace
