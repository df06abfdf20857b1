Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class emr_antenatalnotes_aspx
    Inherits Global.EMR_AntenatalNotes

    ''' <summary>
    ''' Builds the txtLabourSupport text area, stores it in its field and returns it for the caller
    ''' to place in the page tree. Because the field is set straight after construction, code that
    ''' reads txtLabourSupport works with the same instance that renders.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtLabourSupport() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim control As New HtmlTextArea()
        txtLabourSupport = control
        control.TemplateControl = Me
        ' Disabled renders the disabled attribute, and browsers leave disabled fields out of a
        ' post. While this stays set, no text typed in this area reaches the server.
        control.Disabled = True
        control.ID = "txtLabourSupport"
        CType(control, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:97%;")
        ' The 70-character cap is only an attribute sent to the browser. It limits typing once the
        ' area is enabled, but it does not limit what the server accepts.
        CType(control, IAttributeAccessor).SetAttribute("maxlength", "70")
        Dim parser As IParserAccessor = control
        ' The single space becomes the area's starting content, so before any edit its Value is "
        ' " rather than empty, and a blank check needs to trim. The other text areas in this file
        ' get no such literal and start empty.
        parser.AddParsedSubObject(New LiteralControl(" "))
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the chkEarlydischarge checkbox. An unticked HtmlInputCheckBox sends nothing in a
    ''' post, and Checked then reads False.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlchkEarlydischarge() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim control As New HtmlInputCheckBox()
        chkEarlydischarge = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "checkbox")
        control.ID = "chkEarlydischarge"
        CType(control, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Built like txtLabourSupport, but no literal is added, so the area starts with no content.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtEarlydischarge() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim control As New HtmlTextArea()
        txtEarlydischarge = control
        control.TemplateControl = Me
        control.Disabled = True
        control.ID = "txtEarlydischarge"
        CType(control, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:97%;")
        CType(control, IAttributeAccessor).SetAttribute("maxlength", "70")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the chkRoomin checkbox, which is set up the same way as chkEarlydischarge.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlchkRoomin() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim control As New HtmlInputCheckBox()
        chkRoomin = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "checkbox")
        control.ID = "chkRoomin"
        CType(control, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the disabled txtRoomin area, with the same class, width and 70-character attribute as
    ''' the other areas here.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtRoomin() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim control As New HtmlTextArea()
        txtRoomin = control
        control.TemplateControl = Me
        control.Disabled = True
        control.ID = "txtRoomin"
        CType(control, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:97%;")
        CType(control, IAttributeAccessor).SetAttribute("maxlength", "70")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds chkRiskIVD. It is reached only through __BuildControl__control47, so it exists only
    ''' inside the first cell of the trRiskIVD row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlchkRiskIVD() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim control As New HtmlInputCheckBox()
        chkRiskIVD = control
        CType(control, IAttributeAccessor).SetAttribute("type", "checkbox")
        control.ID = "chkRiskIVD"
        CType(control, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the first cell of the Risk of IVD row. A whitespace literal that keeps the markup's
    ''' line break and indentation goes in first, then the checkbox, which makes the checkbox the
    ''' cell's second child.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As HtmlTableCell
        Dim result As HtmlTableCell
        ' Passing "td" makes the cell render as a data cell and not as a header cell.
        Dim cell As New HtmlTableCell("td")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        checkBox = __BuildControlchkRiskIVD()
        parser.AddParsedSubObject(checkBox)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control48() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        ' The label's for attribute names chkRiskIVD, so clicking the text toggles the checkbox
        ' only while that checkbox renders with the id chkRiskIVD.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <label for=""chkRiskIVD"">Risk of IVD</label>"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Builds the disabled txtRiskIVD area for the row's third cell. Like the other areas here, it
    ''' posts nothing while disabled.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtRiskIVD() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim control As New HtmlTextArea()
        txtRiskIVD = control
        control.Disabled = True
        control.ID = "txtRiskIVD"
        CType(control, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:97%;")
        CType(control, IAttributeAccessor).SetAttribute("maxlength", "70")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Wraps txtRiskIVD in a td, with the same leading whitespace literal as the checkbox cell.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim textArea As HtmlTextArea
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        textArea = __BuildControltxtRiskIVD()
        parser.AddParsedSubObject(textArea)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Fills the row's cells in a fixed order: checkbox cell, label cell, then text area cell.
    ''' Cells render left to right in the order they are added, so swapping these calls swaps the
    ''' columns.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control46(ByVal cells As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control47()
        cells.Add(firstCell)
        Dim secondCell As HtmlTableCell = __BuildControl__control48()
        cells.Add(secondCell)
        Dim thirdCell As HtmlTableCell = __BuildControl__control49()
        cells.Add(thirdCell)
    End Sub

    ''' <summary>
    ''' Builds the trRiskIVD row. The row has an ID and a field, so server code can act on the whole
    ''' row through trRiskIVD without going through its cells one by one.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltrRiskIVD() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        trRiskIVD = row
        row.TemplateControl = Me
        row.ID = "trRiskIVD"
        ' Passing row.Cells lets the helper add its three cells straight into this row.
        __BuildControl__control46(row.Cells)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Builds chkCircumcision, which is used only inside the first cell of trCircumcision.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlchkCircumcision() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim control As New HtmlInputCheckBox()
        chkCircumcision = control
        CType(control, IAttributeAccessor).SetAttribute("type", "checkbox")
        control.ID = "chkCircumcision"
        CType(control, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' First cell of the circumcision row: a whitespace literal, then the checkbox, as in the Risk
    ''' of IVD row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        checkBox = __BuildControlchkCircumcision()
        parser.AddParsedSubObject(checkBox)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' The label's for attribute points at chkCircumcision by its ID, so clicking the label text
    ''' toggles that checkbox.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <label for=""chkCircumcision"">Circumcision</label>"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Builds the disabled txtCircumcision area for the third cell of the circumcision row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtCircumcision() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim control As New HtmlTextArea()
        txtCircumcision = control
        control.Disabled = True
        control.ID = "txtCircumcision"
        CType(control, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:97%;")
        CType(control, IAttributeAccessor).SetAttribute("maxlength", "70")
        result = control
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim textArea As HtmlTextArea
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        textArea = __BuildControltxtCircumcision()
        parser.AddParsedSubObject(textArea)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Adds the circumcision row's cells in the same checkbox, label, text area order used for
    ''' trRiskIVD.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control50(ByVal cells As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control51()
        cells.Add(firstCell)
        Dim secondCell As HtmlTableCell = __BuildControl__control52()
        cells.Add(secondCell)
        Dim thirdCell As HtmlTableCell = __BuildControl__control53()
        cells.Add(thirdCell)
    End Sub

    ''' <summary>
    ''' Builds the trCircumcision row and fills it through __BuildControl__control50. The ID and the
    ''' field expose the whole row to server code.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltrCircumcision() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        trCircumcision = row
        row.TemplateControl = Me
        row.ID = "trCircumcision"
        __BuildControl__control50(row.Cells)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Builds chkOthers, which is used only inside the first cell of trOthers.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlchkOthers() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim control As New HtmlInputCheckBox()
        chkOthers = control
        CType(control, IAttributeAccessor).SetAttribute("type", "checkbox")
        control.ID = "chkOthers"
        CType(control, IAttributeAccessor).SetAttribute("class", "clscheckbox")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' First cell of the Others row, with the same whitespace literal followed by the checkbox.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        checkBox = __BuildControlchkOthers()
        parser.AddParsedSubObject(checkBox)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        ' The label's for attribute names chkOthers, so it toggles that checkbox and no other.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <label for=""chkOthers"">Others</label>"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' A text box with the ID txtOthers is built elsewhere in this class, so this area takes the
    ''' distinct ID txtDiscussionOthers. ASP.NET rejects two controls with one ID in the same naming
    ''' container.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtDiscussionOthers() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim control As New HtmlTextArea()
        txtDiscussionOthers = control
        control.Disabled = True
        control.ID = "txtDiscussionOthers"
        CType(control, IAttributeAccessor).SetAttribute("class", "clstextarea")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:97%;")
        CType(control, IAttributeAccessor).SetAttribute("maxlength", "70")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Wraps txtDiscussionOthers in the third cell of the Others row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control57() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim textArea As HtmlTextArea
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        textArea = __BuildControltxtDiscussionOthers()
        parser.AddParsedSubObject(textArea)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Adds the Others row's cells in the same three-column order as the other discussion rows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control54(ByVal cells As HtmlTableCellCollection)
        Dim firstCell As HtmlTableCell = __BuildControl__control55()
        cells.Add(firstCell)
        Dim secondCell As HtmlTableCell = __BuildControl__control56()
        cells.Add(secondCell)
        Dim thirdCell As HtmlTableCell = __BuildControl__control57()
        cells.Add(thirdCell)
    End Sub

    ''' <summary>
    ''' Builds the trOthers row. Its ID and field let server code act on the row as one unit.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltrOthers() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        trOthers = row
        row.TemplateControl = Me
        row.ID = "trOthers"
        __BuildControl__control54(row.Cells)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Builds divconfirmation as a plain div. The only child is a whitespace literal, so it starts
    ''' with no visible text, and any message it shows is put there later.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControldivconfirmation() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim control As New HtmlGenericControl("div")
        divconfirmation = control
        control.TemplateControl = Me
        control.ID = "divconfirmation"
        CType(control, IAttributeAccessor).SetAttribute("title", "Confirmation")
        ' The inline display:none keeps the div hidden when the page first renders, until page
        ' script or server code changes its style.
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 20%; text-align: center; padding-top: 3%; padding-bottom: 2%; font-size: 12px; font-weight: bold; display: none;")
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds hidSaveflag. A hidden input is never disabled here, so unlike the text areas it is
    ''' always sent with the form.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidSaveflag() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As New HtmlInputHidden()
        hidSaveflag = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        control.ID = "hidSaveflag"
        ' The starting value is F, and a postback carries F unless page script or server code has
        ' changed it.
        control.Value = "F"
        result = control
        Return result
    End Function

    ''' <summary>
    ''' hidOPNKey gets no starting value, so it renders without a value attribute and posts an empty
    ''' string until something sets it.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidOPNKey() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As New HtmlInputHidden()
        hidOPNKey = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        control.ID = "hidOPNKey"
        result = control
        Return result
    End Function

    ''' <summary>
    ''' hidStartOpnKey is built the same way as hidOPNKey and also posts an empty string until it is
    ''' given a value.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidStartOpnKey() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As New HtmlInputHidden()
        hidStartOpnKey = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        control.ID = "hidStartOpnKey"
        result = control
        Return result
    End Function

End Class
End Namespace
