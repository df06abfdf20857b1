Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class emr_antenatalnotes_aspx
    Inherits Global.EMR_AntenatalNotes

    ''' <summary>
    ''' Fills the container passed in as __ctrl with the whole body of the antenatal notes form. It
    ''' works through one flat sequence of appends: a piece of static HTML, then the server control
    ''' built by the matching __BuildControl helper, then more HTML, and so on. The order of the
    ''' AddParsedSubObject calls is exactly the order in which markup and inputs render. The HTML
    ''' pieces are not complete on their own: a cell or row opened in one piece is closed in a later
    ''' one. Moving a single call can therefore break the table layout. DebuggerNonUserCode makes
    ''' debuggers that use Just My Code step over this method.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        ' These locals are grouped by control type, not by form section, so their declaration
        ' order tells nothing about placement; the append sequence below sets the layout. Each
        ' local only holds a freshly built control until it is handed to the container, and none
        ' of them outlives this method.
        Dim selCoursestatusCtrl As HtmlSelect
        Dim txtMaritalYearCtrl As HtmlInputText
        Dim txtworkplanCtrl As HtmlTextArea
        Dim chkexerciseCtrl As HtmlInputCheckBox
        Dim txtexerciseCtrl As HtmlTextArea
        Dim chkCoitusCtrl As HtmlInputCheckBox
        Dim txtCoitusCtrl As HtmlTextArea
        Dim chkRestCtrl As HtmlInputCheckBox
        Dim txtRestCtrl As HtmlTextArea
        Dim chkTravelCtrl As HtmlInputCheckBox
        Dim txtTravelCtrl As HtmlTextArea
        Dim chkPrematureCtrl As HtmlInputCheckBox
        Dim txtLMPCtrl As HtmlInputText
        Dim txtprematureCtrl As HtmlTextArea
        Dim chkPregComplicationsCtrl As HtmlInputCheckBox
        Dim txtComplicationsCtrl As HtmlTextArea
        Dim chkprenatalclassCtrl As HtmlInputCheckBox
        Dim txtprenatalclassesCtrl As HtmlTextArea
        Dim chkdentalcareCtrl As HtmlInputCheckBox
        Dim txtDentalCareCtrl As HtmlTextArea
        Dim chkBrestfeedingCtrl As HtmlInputCheckBox
        Dim txtBreastfeedCtrl As HtmlTextArea
        Dim chkNutritionCtrl As HtmlInputCheckBox
        Dim txtEstimatedCtrl As HtmlInputText
        Dim txtNutritionCtrl As HtmlTextArea
        Dim chkDietCtrl As HtmlInputCheckBox
        Dim txtDietCtrl As HtmlTextArea
        Dim chkBreastCareCtrl As HtmlInputCheckBox
        Dim txtBreastCareCtrl As HtmlTextArea
        Dim chkFMCountsCtrl As HtmlInputCheckBox
        Dim txtFMcountCtrl As HtmlTextArea
        Dim chkPainReliefCtrl As HtmlInputCheckBox
        Dim txtPainReliefCtrl As HtmlTextArea
        Dim chkDeliveryTypeCtrl As HtmlInputCheckBox
        Dim rbtnlconfidentCtrl As RadioButtonList
        Dim txtDeliveryTypeCtrl As HtmlTextArea
        Dim chkLabourSupportCtrl As HtmlInputCheckBox
        Dim txtLabourSupportCtrl As HtmlTextArea
        Dim chkEarlydischargeCtrl As HtmlInputCheckBox
        Dim txtEarlydischargeCtrl As HtmlTextArea
        Dim chkRoominCtrl As HtmlInputCheckBox
        Dim txtRoominCtrl As HtmlTextArea
        ' The three HtmlTableRow locals receive whole rows from their builders, and each row is
        ' appended as a single unit. Whatever cells and inputs a row holds come from its own
        ' builder, not from the literal text in this method.
        Dim trRiskIVDCtrl, trCircumcisionCtrl, trOthersCtrl As HtmlTableRow
        Dim chkUSCtrl As HtmlInputCheckBox
        ' The div placeholder is built and appended near the end, after all input sections, so it
        ' renders below the form content.
        Dim divconfirmationCtrl As HtmlGenericControl
        ' The HtmlInputHidden controls render as hidden inputs, so their values go back to the
        ' server on each postback without being shown. Their placement at the very end of the
        ' container keeps them out of the visible layout.
        Dim hidSaveflagCtrl, hidOPNKeyCtrl, hidStartOpnKeyCtrl As HtmlInputHidden
        Dim txtUSCtrl As HtmlInputText
        Dim chkRevisedEDDCtrl As HtmlInputCheckBox
        ' This single Dim covers text inputs from several different sections, including obstetric
        ' counts, history fields, menstrual details and the total pregnancies field. The grouping
        ' reflects only the shared HtmlInputText type.
        Dim txtRevisedCtrl, txtneonataldeathCtrl, txtheavybirthweightCtrl, txtGravidaCtrl, txttotalpregnanciesCtrl, txtlowestbirthweightCtrl, txtAanemiaCtrl, txtUTICtrl, txtTorchInfCtrl, txtOthersCtrl, txtMicturitionCtrl, txtBowelsCtrl, txtFlowCtrl, txtDymenorrhoeaCtrl, txtParaCtrl As HtmlInputText
        ' The three bleeding questions use server RadioButtonList controls, not raw HTML radios.
        ' Each list renders its own set of options, and the literals around them only supply the
        ' surrounding cells.
        Dim rbtnlMenstrualBleedingCtrl, rbtnlCoitlableedingCtrl, rbtnlMenipausalbleedingCtrl As RadioButtonList
        Dim txtphyexmdateCtrl As HtmlInputText
        Dim chkHeadNeckthyroidCtrl As HtmlInputCheckBox
        Dim txtHeadNeckCtrl As HtmlTextArea
        Dim chkENTCtrl As HtmlInputCheckBox
        Dim txtENTCtrl As HtmlTextArea
        Dim chkTeethCtrl As HtmlInputCheckBox
        Dim txtTeethCtrl As HtmlTextArea
        Dim txtlivebirthCtrl As HtmlInputText
        Dim chkBreastNippleCtrl As HtmlInputCheckBox
        Dim txtBreastNippleCtrl As HtmlTextArea
        Dim chkRespiratorySystemCtrl As HtmlInputCheckBox
        Dim txtRespiratoryCtrl As HtmlTextArea
        Dim chkAbdomenCtrl As HtmlInputCheckBox
        Dim txtAbdomenCtrl As HtmlTextArea
        Dim chkCytologyCtrl As HtmlInputCheckBox
        Dim txtCytologyCtrl As HtmlTextArea
        Dim chkNeurologicalCtrl As HtmlInputCheckBox
        Dim txtNeuorologicalCtrl As HtmlTextArea
        Dim txttotabortionsCtrl As HtmlInputText
        Dim chkHeartCtrl As HtmlInputCheckBox
        Dim txtheartVascularCtrl As HtmlTextArea
        Dim chkVulvaCtrl As HtmlInputCheckBox
        Dim txtVulvaCtrl As HtmlTextArea
        Dim chkVaginaCtrl As HtmlInputCheckBox
        Dim txtVaginaCtrl As HtmlTextArea
        Dim chkFornicesCtrl As HtmlInputCheckBox
        Dim txtFornicesCtrl As HtmlTextArea
        Dim chkUterusCtrl As HtmlInputCheckBox
        Dim txtuterusCtrl As HtmlTextArea
        Dim txtEctopicCtrl As HtmlInputText
        Dim chkCervixCtrl As HtmlInputCheckBox
        Dim txtCervixCtrl As HtmlTextArea
        Dim chkAdnexaCtrl As HtmlInputCheckBox
        Dim txtAdnexaCtrl As HtmlTextArea
        Dim txtDateCtrl, txtWeeksCtrl As HtmlInputText
        ' ddlweeks is the one WebForms DropDownList in a group of HtmlControls inputs. It is
        ' placed between the weeks and days text inputs, each in its own cell.
        Dim ddlweeksCtrl As DropDownList
        Dim txtDaysCtrl, txtAmnoticFluidCtrl, txtPresentationsCtrl, txtStillbirthsCtrl As HtmlInputText
        Dim trMaturityCtrl As HtmlTableRow
        Dim txtBPDCtrl, txtFLCtrl, txtACCtrl, txtEFWCtrl As HtmlInputText
        Dim trDopplerCtrl As HtmlTableRow
        Dim txtCRLCtrl, txtPLCtrl, txtGSCtrl, txtYSCtrl, txtmenarcheyearCtrl As HtmlInputText
        Dim trRatiosCtrl As HtmlTableRow
        Dim txtNTCtrl, txtHCCtrl, txtAFICtrl, txtFHCtrl As HtmlInputText
        Dim trEctopicCtrl As HtmlTableRow
        Dim txtPlacentaCtrl, txtGenderDescsCtrl, txtUSCommentsCtrl As HtmlTextArea
        Dim rbtnlassessmentCtrl As RadioButtonList
        Dim txtprevCyclesCtrl As HtmlTextArea
        Dim txtpelvicCtrl As HtmlInputText
        Dim txtAntenatalNotesCtrl, txtGenCounsellingCtrl As HtmlTextArea
        Dim chkSmokingCtrl As HtmlInputCheckBox
        Dim txtSmokingCtrl As HtmlTextArea
        Dim chkAlcoholCtrl As HtmlInputCheckBox
        Dim txtAlcoholCtrl As HtmlTextArea
        Dim chkDruguseCtrl As HtmlInputCheckBox
        Dim txtDruguseCtrl As HtmlTextArea
        Dim chkworkplanCtrl As HtmlInputCheckBox
        ' AddParsedSubObject is reached through the IParserAccessor interface because Control
        ' implements it explicitly and keeps its own version protected. On a Control, each call
        ' appends the object to that control's Controls collection, so the container ends up
        ' holding literals and inputs as siblings in call order.
        Dim parser As IParserAccessor = __ctrl
        ' CreateResourceBasedLiteralControl takes a start offset and a length into the page's
        ' stored template text, and True marks that text as ASCII only. This chunk runs from 6517
        ' for 325 characters and ends at 6842, which is exactly where the next resource chunk
        ' starts. The same pattern holds through the whole method, so the chunks are laid end to
        ' end in append order. Inline LiteralControl strings take no space in that stored text. If
        ' the template text changes, every later offset moves with it.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6517, 325, True))
        ' The course status select goes into a cell opened by the chunk before it. The next
        ' literal begins with </td>, which closes that cell before the obstetric count cells
        ' start.
        selCoursestatusCtrl = __BuildControlselCoursestatus()
        parser.AddParsedSubObject(selCoursestatusCtrl)
        ' The obstetric count row gives Gravida a 15% cell and each of the next five counts a 13%
        ' cell. That adds up to 15 + 5 × 13 = 80% of the row. If the columns change, these widths
        ' have to be rebalanced by hand.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & vbCrLf & "                        <td style=""width: 15%; font-weight: bold;white-space:initial;"">" & vbCrLf & "                            <label>Gravida</label>"))
        ' Each count input is appended straight after the literal that opens its cell and prints
        ' its label. The following literal closes the cell with </td>, so each input sits inside
        ' the cell of the label before it.
        txtGravidaCtrl = __BuildControltxtGravida()
        parser.AddParsedSubObject(txtGravidaCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                        <td style=""width: 13%; font-weight: bold;white-space:initial;"">" & vbCrLf & "                            <label>Para</label>"))
        ' Para follows the same label-then-input pattern as Gravida, in the second 13% cell.
        txtParaCtrl = __BuildControltxtPara()
        parser.AddParsedSubObject(txtParaCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                        <td style=""width: 13%; font-weight: bold;white-space:initial;"">" & vbCrLf & "                            <label>Total live births</label>"))
        txtlivebirthCtrl = __BuildControltxtlivebirth()
        parser.AddParsedSubObject(txtlivebirthCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                        <td style=""width: 13%; font-weight: bold;white-space:initial;"">" & vbCrLf & "                            <label>Total abortions</label>"))
        txttotabortionsCtrl = __BuildControltxttotabortions()
        parser.AddParsedSubObject(txttotabortionsCtrl)
        ' The ectopic and stillbirth counts complete the row of six label cells. The resource
        ' chunk after stillbirths has to close this row before the menarche section begins.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                        <td style=""width: 13%; font-weight: bold;white-space:initial;"">" & vbCrLf & "                            <label>Total ectopic</label>"))
        txtEctopicCtrl = __BuildControltxtEctopic()
        parser.AddParsedSubObject(txtEctopicCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                        <td style=""width: 13%; font-weight: bold;white-space:initial;"">" & vbCrLf & "                            <label>Total stillbirths</label>"))
        txtStillbirthsCtrl = __BuildControltxtStillbirths()
        parser.AddParsedSubObject(txtStillbirthsCtrl)
        ' The chunk at 6842 runs for 973 characters and ends at 7815, where the chunk after the
        ' previous-cycles textarea begins. It carries the markup between the last count cell and
        ' the menarche year input.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6842, 973, True))
        txtmenarcheyearCtrl = __BuildControltxtmenarcheyear()
        parser.AddParsedSubObject(txtmenarcheyearCtrl)
        ' This literal closes the menarche year cell and its row, then opens a new row whose first
        ' cell labels the previous-cycles textarea. The textarea goes into that open cell.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label>Previous Cycles</label>"))
        txtprevCyclesCtrl = __BuildControltxtprevCycles()
        parser.AddParsedSubObject(txtprevCyclesCtrl)
        ' Marital year and LMP are each framed by their own resource chunk: 7815 + 695 = 8510, and
        ' 8510 + 589 = 9099.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7815, 695, True))
        txtMaritalYearCtrl = __BuildControltxtMaritalYear()
        parser.AddParsedSubObject(txtMaritalYearCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8510, 589, True))
        txtLMPCtrl = __BuildControltxtLMP()
        parser.AddParsedSubObject(txtLMPCtrl)
        ' This literal closes the LMP cell and opens a 44% cell labelled for the estimated due
        ' date. The LMP date and the due date therefore share one table row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 44%;"" >" & vbCrLf & "                                            <label>Estimated due date</label>"))
        txtEstimatedCtrl = __BuildControltxtEstimated()
        parser.AddParsedSubObject(txtEstimatedCtrl)
        ' The confident RadioButtonList is framed by the chunks at 9099 and 9457. It sits between
        ' the estimated due date and the ultrasound checkbox.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9099, 358, True))
        rbtnlconfidentCtrl = __BuildControlrbtnlconfident()
        parser.AddParsedSubObject(rbtnlconfidentCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9457, 287, True))
        ' The ultrasound checkbox and its text input are appended back to back with no literal
        ' between them. They render side by side in the same cell.
        chkUSCtrl = __BuildControlchkUS()
        parser.AddParsedSubObject(chkUSCtrl)
        txtUSCtrl = __BuildControltxtUS()
        parser.AddParsedSubObject(txtUSCtrl)
        ' In this pair the label comes before its checkbox, unlike most pairs below where the
        ' checkbox leads. The label's for value must match the id that chkRevisedEDD renders, or
        ' clicking the label will not toggle the box. The revised date input follows straight
        ' after the checkbox in the same colspan 2 cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                         <td colspan=""2"">" & vbCrLf & "                                            <label for=""chkRevisedEDD"">Revised estimated due date</label>"))
        chkRevisedEDDCtrl = __BuildControlchkRevisedEDD()
        parser.AddParsedSubObject(chkRevisedEDDCtrl)
        txtRevisedCtrl = __BuildControltxtRevised()
        parser.AddParsedSubObject(txtRevisedCtrl)
        ' The next four history inputs each sit after their own resource chunk: neonatal death,
        ' heavy birth weight, total pregnancies and lowest birth weight. As a worked check, 9744 +
        ' 929 = 10673, which is the start of the following chunk.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9744, 929, True))
        txtneonataldeathCtrl = __BuildControltxtneonataldeath()
        parser.AddParsedSubObject(txtneonataldeathCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10673, 401, True))
        txtheavybirthweightCtrl = __BuildControltxtheavybirthweight()
        parser.AddParsedSubObject(txtheavybirthweightCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11074, 484, True))
        txttotalpregnanciesCtrl = __BuildControltxttotalpregnancies()
        parser.AddParsedSubObject(txttotalpregnanciesCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11558, 398, True))
        txtlowestbirthweightCtrl = __BuildControltxtlowestbirthweight()
        parser.AddParsedSubObject(txtlowestbirthweightCtrl)
        ' The four medical history inputs come next: anaemia, UTI, torch infection and others.
        ' Each one is preceded by a chunk holding its label and cell markup.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11956, 722, True))
        txtAanemiaCtrl = __BuildControltxtAanemia()
        parser.AddParsedSubObject(txtAanemiaCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12678, 382, True))
        txtUTICtrl = __BuildControltxtUTI()
        parser.AddParsedSubObject(txtUTICtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13060, 483, True))
        txtTorchInfCtrl = __BuildControltxtTorchInf()
        parser.AddParsedSubObject(txtTorchInfCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13543, 385, True))
        txtOthersCtrl = __BuildControltxtOthers()
        parser.AddParsedSubObject(txtOthersCtrl)
        ' Micturition and bowels, and then flow and dysmenorrhoea below, follow the same
        ' chunk-then-input pattern. They fill the menstrual and general history rows.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13928, 796, True))
        txtMicturitionCtrl = __BuildControltxtMicturition()
        parser.AddParsedSubObject(txtMicturitionCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14724, 384, True))
        txtBowelsCtrl = __BuildControltxtBowels()
        parser.AddParsedSubObject(txtBowelsCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15108, 470, True))
        txtFlowCtrl = __BuildControltxtFlow()
        parser.AddParsedSubObject(txtFlowCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15578, 391, True))
        txtDymenorrhoeaCtrl = __BuildControltxtDymenorrhoea()
        parser.AddParsedSubObject(txtDymenorrhoeaCtrl)
        ' The three bleeding RadioButtonLists are separated only by resource chunks. Each chunk
        ' closes the previous list's cell and opens the next one.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15969, 659, True))
        rbtnlMenstrualBleedingCtrl = __BuildControlrbtnlMenstrualBleeding()
        parser.AddParsedSubObject(rbtnlMenstrualBleedingCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16628, 311, True))
        rbtnlCoitlableedingCtrl = __BuildControlrbtnlCoitlableeding()
        parser.AddParsedSubObject(rbtnlCoitlableedingCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16939, 318, True))
        rbtnlMenipausalbleedingCtrl = __BuildControlrbtnlMenipausalbleeding()
        parser.AddParsedSubObject(rbtnlMenipausalbleedingCtrl)
        ' The physical examination date input heads the examination section. Every body system
        ' after it uses a checkbox paired with a textarea.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17257, 358, True))
        txtphyexmdateCtrl = __BuildControltxtphyexmdate()
        parser.AddParsedSubObject(txtphyexmdateCtrl)
        ' The head, neck and thyroid pair sets the pattern used for most systems below. The
        ' checkbox sits in its own cell, a label cell follows, and the textarea fills the last
        ' cell of the row.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17615, 484, True))
        chkHeadNeckthyroidCtrl = __BuildControlchkHeadNeckthyroid()
        parser.AddParsedSubObject(chkHeadNeckthyroidCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18099, 334, True))
        txtHeadNeckCtrl = __BuildControltxtHeadNeck()
        parser.AddParsedSubObject(txtHeadNeckCtrl)
        ' This literal, seen many times below, closes the textarea's cell and row, then opens the
        ' first cell of the next row and leaves it open. The next checkbox lands in that open
        ' cell. If one of these literals is dropped, two systems end up in one row.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""white-space:initial;"">" & vbCrLf & "                                            "))
        chkENTCtrl = __BuildControlchkENT()
        parser.AddParsedSubObject(chkENTCtrl)
        ' For ENT, teeth and breast or nipple, the label cell between the checkbox and the
        ' textarea comes from a resource chunk, not an inline literal.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18433, 325, True))
        txtENTCtrl = __BuildControltxtENT()
        parser.AddParsedSubObject(txtENTCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""white-space:initial;"">" & vbCrLf & "                                            "))
        chkTeethCtrl = __BuildControlchkTeeth()
        parser.AddParsedSubObject(chkTeethCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18758, 329, True))
        txtTeethCtrl = __BuildControltxtTeeth()
        parser.AddParsedSubObject(txtTeethCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19087, 400, True))
        chkBreastNippleCtrl = __BuildControlchkBreastNipple()
        parser.AddParsedSubObject(chkBreastNippleCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19487, 264, True))
        txtBreastNippleCtrl = __BuildControltxtBreastNipple()
        parser.AddParsedSubObject(txtBreastNippleCtrl)
        ' This row opener uses a plain <td> with no white-space style, unlike the head, ENT and
        ' teeth rows above it.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkRespiratorySystemCtrl = __BuildControlchkRespiratorySystem()
        parser.AddParsedSubObject(chkRespiratorySystemCtrl)
        ' The label's for value names chkRespiratorySystem. Clicking the label toggles the
        ' checkbox only while that matches the checkbox's rendered id.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkRespiratorySystem"">Respiratory System</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtRespiratoryCtrl = __BuildControltxtRespiratory()
        parser.AddParsedSubObject(txtRespiratoryCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkAbdomenCtrl = __BuildControlchkAbdomen()
        parser.AddParsedSubObject(chkAbdomenCtrl)
        ' The Abdomen label is written inline the same way. The textarea is then appended into the
        ' third cell that this literal leaves open.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkAbdomen"">Abdomen</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtAbdomenCtrl = __BuildControltxtAbdomen()
        parser.AddParsedSubObject(txtAbdomenCtrl)
        ' The chunk at 19751, 398 characters long, sits between the abdomen textarea and the
        ' cytology checkbox. It carries markup that opens a new row before cytology.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19751, 398, True))
        chkCytologyCtrl = __BuildControlchkCytology()
        parser.AddParsedSubObject(chkCytologyCtrl)
        ' The cytology label cell is fixed at 21% width, and the neurological and heart label
        ' cells below carry no width.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td style=""width: 21%;"">" & vbCrLf & "                                            <label for=""chkCytology"">Cytology</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtCytologyCtrl = __BuildControltxtCytology()
        parser.AddParsedSubObject(txtCytologyCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkNeurologicalCtrl = __BuildControlchkNeurological()
        parser.AddParsedSubObject(chkNeurologicalCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkNeurological"">Neurological</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtNeuorologicalCtrl = __BuildControltxtNeuorological()
        parser.AddParsedSubObject(txtNeuorologicalCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkHeartCtrl = __BuildControlchkHeart()
        parser.AddParsedSubObject(chkHeartCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkHeart"">Heart/Vascular</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtheartVascularCtrl = __BuildControltxtheartVascular()
        parser.AddParsedSubObject(txtheartVascularCtrl)
        ' The 657-character chunk at 20149 sits between the heart textarea and the vulva checkbox.
        ' It takes the form from the general systems into the pelvic examination pairs.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20149, 657, True))
        chkVulvaCtrl = __BuildControlchkVulva()
        parser.AddParsedSubObject(chkVulvaCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20806, 291, True))
        txtVulvaCtrl = __BuildControltxtVulva()
        parser.AddParsedSubObject(txtVulvaCtrl)
        ' Vulva and vagina are split into separate rows by the same close-and-open literal used
        ' above.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkVaginaCtrl = __BuildControlchkVagina()
        parser.AddParsedSubObject(chkVaginaCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21097, 273, True))
        txtVaginaCtrl = __BuildControltxtVagina()
        parser.AddParsedSubObject(txtVaginaCtrl)
        ' Fornices, uterus and cervix each begin after a 398-character chunk or a row literal.
        ' Their label cells come from chunks of about 270 to 300 characters.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21370, 398, True))
        chkFornicesCtrl = __BuildControlchkFornices()
        parser.AddParsedSubObject(chkFornicesCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21768, 297, True))
        txtFornicesCtrl = __BuildControltxtFornices()
        parser.AddParsedSubObject(txtFornicesCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkUterusCtrl = __BuildControlchkUterus()
        parser.AddParsedSubObject(chkUterusCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22065, 274, True))
        txtuterusCtrl = __BuildControltxtuterus()
        parser.AddParsedSubObject(txtuterusCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22339, 398, True))
        chkCervixCtrl = __BuildControlchkCervix()
        parser.AddParsedSubObject(chkCervixCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22737, 293, True))
        txtCervixCtrl = __BuildControltxtCervix()
        parser.AddParsedSubObject(txtCervixCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        ' Adnexa is the last pelvic examination pair. The 787-character chunk after its textarea
        ' opens the ultrasound section, where the date input follows.
        chkAdnexaCtrl = __BuildControlchkAdnexa()
        parser.AddParsedSubObject(chkAdnexaCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23030, 273, True))
        txtAdnexaCtrl = __BuildControltxtAdnexa()
        parser.AddParsedSubObject(txtAdnexaCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23303, 787, True))
        txtDateCtrl = __BuildControltxtDate()
        parser.AddParsedSubObject(txtDateCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24090, 319, True))
        ' Gestational age is entered across three adjacent cells: a weeks text input, the ddlweeks
        ' list and a days text input. The list and days cells are each 18% wide.
        txtWeeksCtrl = __BuildControltxtWeeks()
        parser.AddParsedSubObject(txtWeeksCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    <td  style=""width:18%;"">" & vbCrLf & "                                        "))
        ddlweeksCtrl = __BuildControlddlweeks()
        parser.AddParsedSubObject(ddlweeksCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    <td  style=""width:18%;"">" & vbCrLf & "                                        "))
        txtDaysCtrl = __BuildControltxtDays()
        parser.AddParsedSubObject(txtDaysCtrl)
        ' Amniotic fluid and presentations close the first ultrasound row. The literal after
        ' presentations ends that row before the maturity row is appended.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24409, 441, True))
        txtAmnoticFluidCtrl = __BuildControltxtAmnoticFluid()
        parser.AddParsedSubObject(txtAmnoticFluidCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24850, 336, True))
        txtPresentationsCtrl = __BuildControltxtPresentations()
        parser.AddParsedSubObject(txtPresentationsCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                                </tr>" & vbCrLf & "                                 "))
        ' trMaturity is appended as one HtmlTableRow, which writes its own opening and closing row
        ' tags. The BPD, FL, AC and EFW inputs that follow are therefore siblings placed after
        ' that row, not children of it. Hiding the row control does not hide those inputs.
        trMaturityCtrl = __BuildControltrMaturity()
        parser.AddParsedSubObject(trMaturityCtrl)
        ' The 597-character chunk opens the measurement row. After it, BPD, FL and AC are each
        ' followed by a 315-character chunk: 25783 + 315 = 26098, + 315 = 26413, + 315 = 26728.
        ' The repeated length points to identical cell markup between each pair of inputs.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25186, 597, True))
        txtBPDCtrl = __BuildControltxtBPD()
        parser.AddParsedSubObject(txtBPDCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25783, 315, True))
        txtFLCtrl = __BuildControltxtFL()
        parser.AddParsedSubObject(txtFLCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26098, 315, True))
        txtACCtrl = __BuildControltxtAC()
        parser.AddParsedSubObject(txtACCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26413, 315, True))
        txtEFWCtrl = __BuildControltxtEFW()
        parser.AddParsedSubObject(txtEFWCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                                </tr>" & vbCrLf & "                               "))
        ' trDoppler is placed the same way as trMaturity. The CRL, PL, GS and YS inputs after it
        ' sit in the row opened by the 566-character chunk, not inside trDoppler.
        trDopplerCtrl = __BuildControltrDoppler()
        parser.AddParsedSubObject(trDopplerCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26728, 566, True))
        txtCRLCtrl = __BuildControltxtCRL()
        parser.AddParsedSubObject(txtCRLCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27294, 315, True))
        txtPLCtrl = __BuildControltxtPL()
        parser.AddParsedSubObject(txtPLCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27609, 315, True))
        txtGSCtrl = __BuildControltxtGS()
        parser.AddParsedSubObject(txtGSCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27924, 315, True))
        txtYSCtrl = __BuildControltxtYS()
        parser.AddParsedSubObject(txtYSCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                                </tr>" & vbCrLf & "                                 "))
        ' trRatios again stands alone. NT, HC, AFI and FH follow in the next row, using the same
        ' opening-chunk-then-315-character pattern with small length variations of 314 and 316.
        trRatiosCtrl = __BuildControltrRatios()
        parser.AddParsedSubObject(trRatiosCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28239, 595, True))
        txtNTCtrl = __BuildControltxtNT()
        parser.AddParsedSubObject(txtNTCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28834, 314, True))
        txtHCCtrl = __BuildControltxtHC()
        parser.AddParsedSubObject(txtHCCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29148, 316, True))
        txtAFICtrl = __BuildControltxtAFI()
        parser.AddParsedSubObject(txtAFICtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29464, 315, True))
        txtFHCtrl = __BuildControltxtFH()
        parser.AddParsedSubObject(txtFHCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & vbCrLf & "                                </tr>" & vbCrLf & "                                  " & vbCrLf & "                                " & vbCrLf & "                                 "))
        ' trEctopic is followed by a 597-character chunk that opens the placenta cell. The
        ' placenta, gender description and comments textareas then share that row.
        trEctopicCtrl = __BuildControltrEctopic()
        parser.AddParsedSubObject(trEctopicCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29779, 597, True))
        txtPlacentaCtrl = __BuildControltxtPlacenta()
        parser.AddParsedSubObject(txtPlacentaCtrl)
        ' The gender description label and its textarea take 10% and 25% of the row. The comments
        ' cell after them repeats those widths.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      " & vbCrLf & "                        <td style=""width:10%;""><label>Gender Description</label></td>" & vbCrLf & "                        <td style=""width:25%;"">" & vbCrLf & "                            "))
        txtGenderDescsCtrl = __BuildControltxtGenderDescs()
        parser.AddParsedSubObject(txtGenderDescsCtrl)
        ' The comments label floats right inside its 10% cell, so it sits next to the textarea
        ' that follows.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                   " & vbCrLf & "                       <td style=""width:10%;""><label style=""float:right;"">Comments</label></td>" & vbCrLf & "                        <td style=""width:25%;"">" & vbCrLf & "                            "))
        txtUSCommentsCtrl = __BuildControltxtUSComments()
        parser.AddParsedSubObject(txtUSCommentsCtrl)
        ' The 587-character chunk closes the ultrasound table and opens the cell holding the
        ' assessment RadioButtonList. The pelvic assessment date follows it in the same row.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30376, 587, True))
        rbtnlassessmentCtrl = __BuildControlrbtnlassessment()
        parser.AddParsedSubObject(rbtnlassessmentCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       </td>    " & vbCrLf & "                        <td style=""width: 13%;""> <label>Pelvic assessment date</label></td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        txtpelvicCtrl = __BuildControltxtpelvic()
        parser.AddParsedSubObject(txtpelvicCtrl)
        ' The chunk at 30963 opens the notes row. The antenatal notes textarea comes first, then a
        ' 10% label cell and a 40% cell for genetic counselling.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30963, 391, True))
        txtAntenatalNotesCtrl = __BuildControltxtAntenatalNotes()
        parser.AddParsedSubObject(txtAntenatalNotesCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                     <td style=""width:10%;""><label>Genetic Counselling</label></td>" & vbCrLf & "                        <td style=""width:40%;"">" & vbCrLf & "                            "))
        txtGenCounsellingCtrl = __BuildControltxtGenCounselling()
        parser.AddParsedSubObject(txtGenCounsellingCtrl)
        ' The 694-character chunk opens the counselling checklist. From smoking to room-in, each
        ' topic is a checkbox, a label cell and a textarea, with one row per topic.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31354, 694, True))
        chkSmokingCtrl = __BuildControlchkSmoking()
        parser.AddParsedSubObject(chkSmokingCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32048, 294, True))
        txtSmokingCtrl = __BuildControltxtSmoking()
        parser.AddParsedSubObject(txtSmokingCtrl)
        ' This row separator repeats the one used in the examination section, so each counselling
        ' topic gets its own row in the same three-cell layout.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkAlcoholCtrl = __BuildControlchkAlcohol()
        parser.AddParsedSubObject(chkAlcoholCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32342, 275, True))
        txtAlcoholCtrl = __BuildControltxtAlcohol()
        parser.AddParsedSubObject(txtAlcoholCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkDruguseCtrl = __BuildControlchkDruguse()
        parser.AddParsedSubObject(chkDruguseCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32617, 276, True))
        txtDruguseCtrl = __BuildControltxtDruguse()
        parser.AddParsedSubObject(txtDruguseCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        ' Work plan, exercise, coitus, rest and travel take their label cells from resource chunks
        ' of 269 to 278 characters, not from inline labels.
        chkworkplanCtrl = __BuildControlchkworkplan()
        parser.AddParsedSubObject(chkworkplanCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32893, 278, True))
        txtworkplanCtrl = __BuildControltxtworkplan()
        parser.AddParsedSubObject(txtworkplanCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkexerciseCtrl = __BuildControlchkexercise()
        parser.AddParsedSubObject(chkexerciseCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33171, 277, True))
        txtexerciseCtrl = __BuildControltxtexercise()
        parser.AddParsedSubObject(txtexerciseCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkCoitusCtrl = __BuildControlchkCoitus()
        parser.AddParsedSubObject(chkCoitusCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33448, 273, True))
        txtCoitusCtrl = __BuildControltxtCoitus()
        parser.AddParsedSubObject(txtCoitusCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkRestCtrl = __BuildControlchkRest()
        parser.AddParsedSubObject(chkRestCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33721, 269, True))
        txtRestCtrl = __BuildControltxtRest()
        parser.AddParsedSubObject(txtRestCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkTravelCtrl = __BuildControlchkTravel()
        parser.AddParsedSubObject(chkTravelCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33990, 273, True))
        txtTravelCtrl = __BuildControltxtTravel()
        parser.AddParsedSubObject(txtTravelCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                     <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        ' Premature labour switches to an inline label cell whose for value is chkPremature. This
        ' ties the label text to that checkbox's rendered id.
        chkPrematureCtrl = __BuildControlchkPremature()
        parser.AddParsedSubObject(chkPrematureCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkPremature"">Premature labour</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtprematureCtrl = __BuildControltxtpremature()
        parser.AddParsedSubObject(txtprematureCtrl)
        ' The 432-character chunk before the complications checkbox carries more than one row's
        ' opener. Its size differs from the usual 270 or so characters because of this.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34263, 432, True))
        chkPregComplicationsCtrl = __BuildControlchkPregComplications()
        parser.AddParsedSubObject(chkPregComplicationsCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34695, 278, True))
        txtComplicationsCtrl = __BuildControltxtComplications()
        parser.AddParsedSubObject(txtComplicationsCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        ' From prenatal classes through pain relief, each label is written inline with a for value
        ' naming its checkbox. Renaming a checkbox's id without updating the matching string here
        ' breaks the click link.
        chkprenatalclassCtrl = __BuildControlchkprenatalclass()
        parser.AddParsedSubObject(chkprenatalclassCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkprenatalclass"">Prenatal classes</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtprenatalclassesCtrl = __BuildControltxtprenatalclasses()
        parser.AddParsedSubObject(txtprenatalclassesCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkdentalcareCtrl = __BuildControlchkdentalcare()
        parser.AddParsedSubObject(chkdentalcareCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkdentalcare"">Dental care</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtDentalCareCtrl = __BuildControltxtDentalCare()
        parser.AddParsedSubObject(txtDentalCareCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    " & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkBrestfeedingCtrl = __BuildControlchkBrestfeeding()
        parser.AddParsedSubObject(chkBrestfeedingCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkBrestfeeding"">Breast feeding</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtBreastfeedCtrl = __BuildControltxtBreastfeed()
        parser.AddParsedSubObject(txtBreastfeedCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkNutritionCtrl = __BuildControlchkNutrition()
        parser.AddParsedSubObject(chkNutritionCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkNutrition"">Nutrition</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtNutritionCtrl = __BuildControltxtNutrition()
        parser.AddParsedSubObject(txtNutritionCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkDietCtrl = __BuildControlchkDiet()
        parser.AddParsedSubObject(chkDietCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkDiet"">Diet</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtDietCtrl = __BuildControltxtDiet()
        parser.AddParsedSubObject(txtDietCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkBreastCareCtrl = __BuildControlchkBreastCare()
        parser.AddParsedSubObject(chkBreastCareCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkBreastCare"">Breast care</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtBreastCareCtrl = __BuildControltxtBreastCare()
        parser.AddParsedSubObject(txtBreastCareCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                     <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkFMCountsCtrl = __BuildControlchkFMCounts()
        parser.AddParsedSubObject(chkFMCountsCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkFMCounts"">FM counts</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtFMcountCtrl = __BuildControltxtFMcount()
        parser.AddParsedSubObject(txtFMcountCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                     <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkPainReliefCtrl = __BuildControlchkPainRelief()
        parser.AddParsedSubObject(chkPainReliefCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkPainRelief"">Pain relief</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtPainReliefCtrl = __BuildControltxtPainRelief()
        parser.AddParsedSubObject(txtPainReliefCtrl)
        ' The 469-character chunk after pain relief leads into the delivery type pair. As a check,
        ' 34973 + 469 = 35442, where the delivery type label chunk starts.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34973, 469, True))
        chkDeliveryTypeCtrl = __BuildControlchkDeliveryType()
        parser.AddParsedSubObject(chkDeliveryTypeCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35442, 263, True))
        txtDeliveryTypeCtrl = __BuildControltxtDeliveryType()
        parser.AddParsedSubObject(txtDeliveryTypeCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkLabourSupportCtrl = __BuildControlchkLabourSupport()
        parser.AddParsedSubObject(chkLabourSupportCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkLabourSupport"">Labour support</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtLabourSupportCtrl = __BuildControltxtLabourSupport()
        parser.AddParsedSubObject(txtLabourSupportCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        ' Early discharge takes its label cell from the chunk at 35705. Room-in, below it, uses an
        ' inline label for chkRoomin.
        chkEarlydischargeCtrl = __BuildControlchkEarlydischarge()
        parser.AddParsedSubObject(chkEarlydischargeCtrl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35705, 291, True))
        txtEarlydischargeCtrl = __BuildControltxtEarlydischarge()
        parser.AddParsedSubObject(txtEarlydischargeCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        chkRoominCtrl = __BuildControlchkRoomin()
        parser.AddParsedSubObject(chkRoominCtrl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <label for=""chkRoomin"">Room-in</label></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        txtRoominCtrl = __BuildControltxtRoomin()
        parser.AddParsedSubObject(txtRoominCtrl)
        ' After the room-in row is closed, the three HtmlTableRow controls follow one another with
        ' only whitespace literals between them. Each one brings its own complete row markup.
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                     "))
        trRiskIVDCtrl = __BuildControltrRiskIVD()
        parser.AddParsedSubObject(trRiskIVDCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        trCircumcisionCtrl = __BuildControltrCircumcision()
        parser.AddParsedSubObject(trCircumcisionCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                    "))
        trOthersCtrl = __BuildControltrOthers()
        parser.AddParsedSubObject(trOthersCtrl)
        ' This is the last resource chunk: 35996 + 264 = 36260. It sits between the final table
        ' row and the confirmation div, and it has to close whatever the rows above left open.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35996, 264, True))
        ' The confirmation div is built by its own helper. Its contents and visibility are set
        ' there, not here.
        divconfirmationCtrl = __BuildControldivconfirmation()
        parser.AddParsedSubObject(divconfirmationCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        ' The three hidden inputs are appended last, each separated only by line breaks and
        ' indentation. This keeps them out of the table layout while still posting their values
        ' back with the form.
        hidSaveflagCtrl = __BuildControlhidSaveflag()
        parser.AddParsedSubObject(hidSaveflagCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        hidOPNKeyCtrl = __BuildControlhidOPNKey()
        parser.AddParsedSubObject(hidOPNKeyCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
        hidStartOpnKeyCtrl = __BuildControlhidStartOpnKey()
        parser.AddParsedSubObject(hidStartOpnKeyCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
    End Sub
End Class
End Namespace
