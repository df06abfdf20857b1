' Builds the antenatal notes page's control tree in code, from the surrounding HTML text down to a
' form with an update progress indicator, a content update panel and a fixed footer that holds the
' save button. FrameworkInitialize starts the chain, and each builder method creates one control,
' stores it in its page field, configures it and returns it. The parent then attaches each
' returned control with AddParsedSubObject, and that order is the render order. The update panels
' get their contents lazily through template callbacks rather than building them immediately.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class emr_antenatalnotes_aspx
    Inherits Global.EMR_AntenatalNotes

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel2 = panel
        ' The panel's content is not built here: the template builder calls
        ' __BuildControl__control11 only when the panel instantiates its template.
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
        panel.ID = "UpdatePanel2"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Button
        Dim button As New Button()
        ' The page field is set before configuration, so page code sees the same instance that is
        ' added to the tree.
        btSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btSave"
        button.CssClass = "NewButton"
        button.Text = "Save [Alt+S]"
        CType(button, IAttributeAccessor).SetAttribute("Style", "margin-right: 3%;width:100px; height:30px;")
        ' With submit behavior off, the button renders as a plain button that posts back through
        ' script instead of a native form submit.
        button.UseSubmitBehavior = False
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control58(ByVal __ctrl As Control)
        Dim saveButton As Button
        Dim parser As IParserAccessor = __ctrl
        ' Whitespace literals are kept so the rendered markup matches the page layout around the
        ' button.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
        saveButton = __BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          " & vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdButtons() As UpdatePanel
        Dim panel As New UpdatePanel()
        updButtons = panel
        ' As with UpdatePanel2, the save button is created only when this template is
        ' instantiated, through __BuildControl__control58.
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control58))
        panel.ID = "updButtons"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPrevPregnancies() As HtmlForm
        Dim form As New HtmlForm()
        PrevPregnancies = form
        form.ID = "PrevPregnancies"
        CType(form, IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
        Dim scriptManager As ScriptManager
        Dim progress As UpdateProgress
        Dim contentPanel, buttonPanel As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        scriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        progress = __BuildControlupdateProgress1()
        parser.AddParsedSubObject(progress)
        ' This literal is read from the page's string resource, so it depends on
        ' SetStringResourcePointer having run in FrameworkInitialize first.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36260, 376, True))
        contentPanel = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(contentPanel)
        ' This literal closes a div and opens the fixed footer, so the button panel added next
        ' sits inside that footer.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""divFooterTools"" class=""LGBorder LGShadow"" style=""position: fixed; bottom: -4px; left: 0px; background-color: #f1f1f1; width: 100%; padding: 10px; text-align: right;"">" & vbCrLf & "            "))
        buttonPanel = __BuildControlupdButtons()
        parser.AddParsedSubObject(buttonPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "          " & vbCrLf & "        </div>" & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As emr_antenatalnotes_aspx)
        ' Event validation is turned off before any child control exists, so it applies to every
        ' postback control on the page.
        __ctrl.EnableEventValidation = False
        InitializeCulture()
        Dim head As HtmlHead
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<body>" & vbCrLf & "    "))
        form = __BuildControlPrevPregnancies()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer must be set before the tree is built, because the form's
        ' resource-based literal reads from it.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        ' Request collections are flagged for validation, which ASP.NET performs when they are
        ' first read.
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -723265932
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
