Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_antenatalnotes_aspx
    Inherits Global.EMR_AntenatalNotes

    ''' <summary>
    ''' Builds the server controls for the ultrasound and delivery part of the antenatal notes page:
    ''' measurement text boxes, a Weeks/Days unit dropdown, free-text areas, four label-and-input
    ''' table rows and a horizontal radio list of delivery options. Each control builder creates a
    ''' new control, stores it in the page's matching field, sets its ID and raw attributes, and
    ''' returns it for the caller to place in the tree. The row builders call a cell-collection
    ''' filler, which adds a label cell first and an input cell second; the input cell in turn calls
    ''' the builder for its text box. The list fillers add items in a fixed order, and that order
    ''' becomes the display order. The only state shared between methods is the page fields, and
    ''' each builder call overwrites its field with a fresh instance.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWeeks() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' The field is assigned before any property is set, so the code-behind and the rendered
        ' tree refer to the same object; calling this builder again points the field at the newer
        ' instance.
        txtWeeks = ctrl
        ctrl.TemplateControl = Me
        ' SetAttribute through IAttributeAccessor writes into the control's Attributes collection,
        ' which is rendered as written, here as type="text".
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtWeeks"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:87%;")
        ' MaxLength is rendered as the HTML maxlength attribute, so the browser stops input at
        ' three characters; typing "1234" leaves "123" in the box.
        ctrl.MaxLength = 3
        ' The handler returns whatever the client-side numOnly function returns, and a false
        ' return cancels the keystroke, so the filtering happens in the browser only and needs
        ' that function on the rendered page.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As New ListItem()
        ' Value and Text are identical, so the code-behind gets "Weeks" whether it reads
        ' SelectedValue or SelectedItem.Text.
        item.Value = "Weeks"
        item.Text = "Weeks"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As New ListItem()
        item.Value = "Days"
        item.Text = "Days"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As ListItemCollection)
        ' Weeks is added before Days, and a DropDownList with no explicit selection selects its
        ' first item, so an untouched list posts back "Weeks".
        Dim weeksItem As ListItem = __BuildControl__control27()
        __ctrl.Add(weeksItem)
        Dim daysItem As ListItem = __BuildControl__control28()
        __ctrl.Add(daysItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlweeks() As DropDownList
        Dim ctrl As New DropDownList()
        ddlweeks = ctrl
        ctrl.TemplateControl = Me
        ' Stylesheet-theme skin values are applied here, before the ID and style are set, so any
        ' property assigned afterwards overrides the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ddlweeks"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:90%;")
        ' The items go straight into the list's own collection, giving exactly two entries in
        ' Weeks-then-Days order.
        __BuildControl__control26(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDays() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtDays = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDays"
        ' This box has the same three-character cap as txtWeeks but no keypress handler, so the
        ' browser accepts any character here.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:74%;")
        ctrl.MaxLength = 3
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAmnoticFluid() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtAmnoticFluid = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAmnoticFluid"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:73%;")
        ' Most measurement boxes in this section share this 15-character cap, while the boxes
        ' placed inside the table rows use 10.
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPresentations() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPresentations = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPresentations"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:73%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' Going through IParserAccessor adds children the same way parsed page markup is added, so
        ' the literal and any later controls render in the order they are added.
        Dim parser As IParserAccessor = cell
        ' The literal contains a newline, indentation and a label element with no for attribute,
        ' so the cell shows plain text and clicking it does not move focus to the input.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label>Maturity</label>" & vbCrLf & "                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMaturity() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtMaturity = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtMaturity"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:73%;")
        ' The Maturity box allows 10 characters, fewer than the 15 allowed in the measurement
        ' boxes outside the rows.
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' With ColSpan 4, the input cell stretches across four columns, so the row renders as one
        ' label cell plus one wide cell; the Doppler, Ratio and Ectopic input cells set no span
        ' and take a single column.
        cell.ColSpan = 4
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = cell
        ' This whitespace literal keeps the line break and indentation between the td tag and the
        ' input in the rendered HTML.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControltxtMaturity()
        parser.AddParsedSubObject(input)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As HtmlTableCellCollection)
        ' The label cell is added first, so it renders as the left column; reversing the two Add
        ' calls would put the input on the left.
        Dim labelCell As HtmlTableCell = __BuildControl__control30()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control31()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltrMaturity() As HtmlTableRow
        Dim row As New HtmlTableRow()
        ' Holding the row in trMaturity lets the code-behind act on the label and input together
        ' through one reference.
        trMaturity = row
        row.TemplateControl = Me
        row.ID = "trMaturity"
        ' The cells are filled after the ID is set, and both cells come from the filler, which
        ' always adds exactly two.
        __BuildControl__control29(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBPD() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtBPD = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtBPD"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFL() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtFL = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFL"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAC() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtAC = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAC"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEFW() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtEFW = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtEFW"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label>Doppler</label>" & vbCrLf & "                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDoppler() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtDoppler = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDoppler"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ' Doppler is limited to 10 characters, like the other inputs placed inside the table rows.
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' The text box is built inside this cell builder, so txtDoppler is assigned only when the
        ' trDoppler row is built.
        input = __BuildControltxtDoppler()
        parser.AddParsedSubObject(input)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control33()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control34()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltrDoppler() As HtmlTableRow
        Dim row As New HtmlTableRow()
        ' trDoppler follows the same pattern as trMaturity: a named row holding a label cell and
        ' one input cell.
        trDoppler = row
        row.TemplateControl = Me
        row.ID = "trDoppler"
        __BuildControl__control32(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCRL() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtCRL = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtCRL"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPL() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPL = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPL"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGS() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtGS = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtGS"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtYS() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtYS = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtYS"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        ' The label text "Ratio's" is emitted as written, apostrophe included, inside the cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label>Ratio's</label>" & vbCrLf & "                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRatio() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtRatio = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtRatio"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        ' txtRatio is created and stored only when this cell is built, which happens through the
        ' trRatios row builder.
        input = __BuildControltxtRatio()
        parser.AddParsedSubObject(input)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control36()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control37()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltrRatios() As HtmlTableRow
        Dim row As New HtmlTableRow()
        trRatios = row
        row.TemplateControl = Me
        row.ID = "trRatios"
        __BuildControl__control35(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNT() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtNT = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtNT"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHC() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtHC = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtHC"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAFI() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtAFI = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAFI"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFH() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtFH = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFH"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 15
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        ' The Ectopic label cell matches the other label cells, so the rows line up as
        ' label-then-input pairs.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label>Ectopic</label>" & vbCrLf & "                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEctopicUS() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtEctopicUS = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtEctopicUS"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:95%;")
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim input As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        input = __BuildControltxtEctopicUS()
        parser.AddParsedSubObject(input)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control38(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control39()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control40()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltrEctopic() As HtmlTableRow
        Dim row As New HtmlTableRow()
        ' The row is stored in trEctopic so the code-behind can work with this label/input pair as
        ' one unit.
        trEctopic = row
        row.TemplateControl = Me
        row.ID = "trEctopic"
        __BuildControl__control38(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPlacenta() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtPlacenta = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPlacenta"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;height: 96px;")
        ' The placeholder text shows only while the area is empty and is not posted as its value.
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Placenta")
        ' HtmlTextArea has no MaxLength property, so the limit is written as a raw attribute;
        ' browsers then cap typing at 500 characters in this area.
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGenderDescs() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtGenderDescs = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtGenderDescs"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;height: 96px;")
        ' Like the Placenta area, this one shows a hint while empty and caps input at 500
        ' characters through the raw attribute.
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Gender Description")
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtUSComments() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtUSComments = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtUSComments"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;height: 96px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ' Comments allow 2000 characters, four times the 500 allowed in the Placenta and Gender
        ' Description areas.
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As ListItem
        Dim item As New ListItem()
        ' The code-behind sees only these one-letter values through SelectedValue, and the text is
        ' for display; choosing "Trial of labour" posts back "T", and "Repeat -CS" posts back "R".
        item.Value = "S"
        item.Text = "Expect SVD"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As ListItem
        Dim item As New ListItem()
        item.Value = "T"
        item.Text = "Trial of labour"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As ListItem
        Dim item As New ListItem()
        item.Value = "E"
        item.Text = "Elective- CS"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As ListItem
        Dim item As New ListItem()
        item.Value = "R"
        item.Text = "Repeat -CS"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As ListItemCollection)
        ' The Add order sets the left-to-right order of the radio buttons: Expect SVD, Trial of
        ' labour, Elective- CS, Repeat -CS.
        Dim svdItem As ListItem = __BuildControl__control42()
        __ctrl.Add(svdItem)
        Dim trialItem As ListItem = __BuildControl__control43()
        __ctrl.Add(trialItem)
        Dim electiveItem As ListItem = __BuildControl__control44()
        __ctrl.Add(electiveItem)
        Dim repeatItem As ListItem = __BuildControl__control45()
        __ctrl.Add(repeatItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrbtnlassessment() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rbtnlassessment = ctrl
        ctrl.TemplateControl = Me
        ' As with ddlweeks, the skin is applied before the local properties so that the ID, layout
        ' and items set afterwards take precedence.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rbtnlassessment"
        ' Horizontal places all four buttons side by side in one row instead of one per line. No
        ' item is marked Selected, so SelectedIndex stays -1 until the user picks one.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ' The four delivery options are added after the layout is set, and the order of the
        ' filler's calls fixes their order.
        __BuildControl__control41(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtpelvic() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtpelvic = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' No style or maxlength is set on this box, so it renders at the browser's default width
        ' with no length cap.
        ctrl.ID = "txtpelvic"
        ' A readonly attribute with an empty value still makes the browser block editing, because
        ' only the attribute's presence matters; read-only inputs are still submitted with the
        ' form, so a value set by the code-behind comes back on postback.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAntenatalNotes() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtAntenatalNotes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtAntenatalNotes"
        ' This area uses the same width and 96px height as the other text areas, so they stack at
        ' one size.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%;height: 96px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Antenatal Notes")
        ' The Antenatal Notes area has the same 2000-character browser-side cap as the ultrasound
        ' Comments area.
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
        Return ctrl
    End Function

End Class
End Namespace
