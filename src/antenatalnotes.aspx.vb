Imports System.Web.UI

Partial Class EMR_AntenatalNotes
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Three steps run only on the first request: the session check, the reset of the confirmation
    ''' flag and the fill from the database. Postbacks skip them so the posted control values are
    ''' still there for the save handler.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim objGen As New GenFunction : objGen.CheckSession()
            ' hidSaveflag is compared with 'T' in btSave_Click. Starting at 'F' means the first
            ' save in a course-boundary case shows the confirmation dialog instead of saving
            ' directly.
            hidSaveflag.Value = "F"
            LoadAntenatalNotes()
        End If
        ' These run on every request, postbacks included. A registered script block is emitted
        ' only in the response it was registered for, so without them the date pickers would not
        ' be set up again after a save or a validation warning.
        RunScript("setDatePicker();")
        RunScript("Initialisedatepick();")
        ' The Type request value 'HIDECOLUMNS' hides the optional rows after the first load has
        ' already filled their controls. Server controls with Visible set to False are not
        ' rendered, so their contents do not reach the browser.
        If Request("Type") = "HIDECOLUMNS" Then
            HideFields()
        End If
    End Sub
    ''' <summary>
    ''' Only the row containers are hidden. The controls inside keep whatever values they were
    ''' given, and FillDTO still reads every one of them when saving.
    ''' </summary>
    Public Sub HideFields()
        trMaturity.Visible = False : trDoppler.Visible = False : trEctopic.Visible = False
        trRatios.Visible = False : trRiskIVD.Visible = False
        trCircumcision.Visible = False
        trOthers.Visible = False
    End Sub
    ''' <summary>
    ''' Resolves the consultation from the VisitNo, pt_no and DoCode request values, then takes one
    ''' of three paths. If notes are saved for this consultation, every section is filled. Otherwise
    ''' the patient's notes from other visits fill only the history and discussion sections.
    ''' Otherwise the form starts a new course. Each path sets selCoursestatus and hidStartOpnKey,
    ''' and btSave_Click relies on both.
    ''' </summary>
    Public Sub LoadAntenatalNotes()
        Dim objBLL As New Cylaza.Sysatro.CAS.Domain.AntenatalBLL
        Dim OpDto As New Cylaza.Sysatro.CAS.Core.OpConsultDto
        Dim opCBLL As New Cylaza.Sysatro.CAS.Domain.OpConsultBLL
        Dim objGen As New GenFunction
        Dim dttable As New DataTable
        Try

            ' An OpnKey of zero or below means no consultation record exists for this visit, which
            ' sends control straight to the patient-level lookup in the outer Else.
            OpDto = opCBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")
            If OpDto.OpnKey > 0 Then

                ' The first argument selects notes by consultation key and the patient number is
                ' left empty. The fallback calls below do the reverse: key 0 with the patient
                ' number.
                dttable = objBLL.LoadAntenatalNotes(OpDto.OpnKey, "", "", Nothing, Nothing)
                ' The hidden field is set only on this path. When no consultation exists, the
                ' hidden field keeps whatever value it already had.
                hidOPNKey.Value = OpDto.OpnKey

                ' Only the first row is ever read, here and in LoadHistoryAndDiscussionDetails,
                ' and that helper assumes at least one row exists. This guard is what makes the
                ' assumption hold.
                If (Not dttable Is Nothing) AndAlso (dttable.Rows.Count > 0) Then

                    ' History and discussion fields are shared with the fallback paths, so a
                    ' helper fills them. The physical exam, ultrasound and assessment fields that
                    ' follow are filled only when the notes belong to this consultation.
                    LoadHistoryAndDiscussionDetails(dttable)
                    Dim row As DataRow = dttable.Rows(0)
                    ' 'C' marks an existing course. On save, btSave_Click then prompts if the
                    ' visit is past the EDD and sends the start key below. With 'N' it sends start
                    ' key 0 instead.
                    selCoursestatus.Value = "C"
                    ' A null start key becomes 0. Example: ANN_STARTOPNKEY of 42 gives
                    ' hidStartOpnKey '42', which btSave_Click passes as StartOpnKey 42 while the
                    ' status stays 'C'.
                    hidStartOpnKey.Value = IIf(IsDBNull(row("ANN_STARTOPNKEY")), 0, row("ANN_STARTOPNKEY"))
                    If Not IsDBNull(row("AND_PHYEXAMDATE")) Then
                        txtphyexmdate.Value = row("AND_PHYEXAMDATE")
                    End If

                    ' Every examination item follows one rule. A flag of exactly 'Y' checks the
                    ' box, enables its remark box and copies the remark when it is not null. A
                    ' null or any other flag unchecks the box and disables the remark box, without
                    ' clearing any text it already holds. FillDTO reads the remark only when the
                    ' box is checked, so text in a disabled box is not saved.
                    If Not IsDBNull(row("PE_HEAD")) AndAlso row("PE_HEAD") = "Y" Then
                        chkHeadNeckthyroid.Checked = True
                        txtHeadNeck.Disabled = False
                        If Not IsDBNull(row("PE_HEAD_REM")) Then
                            txtHeadNeck.Value = row("PE_HEAD_REM")
                        End If
                    Else
                        chkHeadNeckthyroid.Checked = False
                        txtHeadNeck.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_ENT")) AndAlso row("PE_ENT") = "Y" Then
                        chkENT.Checked = True
                        txtENT.Disabled = False
                        If Not IsDBNull(row("PE_ENT_REM")) Then
                            txtENT.Value = row("PE_ENT_REM")
                        End If
                    Else
                        chkENT.Checked = False
                        txtENT.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_TEETH")) AndAlso row("PE_TEETH") = "Y" Then
                        chkTeeth.Checked = True
                        txtTeeth.Disabled = False
                        If Not IsDBNull(row("PE_TEETH_REM")) Then
                            txtTeeth.Value = row("PE_TEETH_REM")
                        End If
                    Else
                        chkTeeth.Checked = False
                        txtTeeth.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_BREAST")) AndAlso row("PE_BREAST") = "Y" Then
                        chkBreastNipple.Checked = True
                        txtBreastNipple.Disabled = False
                        If Not IsDBNull(row("PE_BREAST_REM")) Then
                            txtBreastNipple.Value = row("PE_BREAST_REM")
                        End If
                    Else
                        chkBreastNipple.Checked = False
                        txtBreastNipple.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_RESP")) AndAlso row("PE_RESP") = "Y" Then
                        chkRespiratorySystem.Checked = True
                        txtRespiratory.Disabled = False
                        If Not IsDBNull(row("PE_RESP_REM")) Then
                            txtRespiratory.Value = row("PE_RESP_REM")
                        End If
                    Else
                        chkRespiratorySystem.Checked = False
                        txtRespiratory.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_ABDOMEN")) AndAlso row("PE_ABDOMEN") = "Y" Then
                        chkAbdomen.Checked = True
                        txtAbdomen.Disabled = False
                        If Not IsDBNull(row("PE_ABDOMEN_REM")) Then
                            txtAbdomen.Value = row("PE_ABDOMEN_REM")
                        End If
                    Else
                        chkAbdomen.Checked = False
                        txtAbdomen.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_CYTOLOGY")) AndAlso row("PE_CYTOLOGY") = "Y" Then
                        chkCytology.Checked = True
                        txtCytology.Disabled = False
                        If Not IsDBNull(row("PE_CYTOLOGY_REM")) Then
                            txtCytology.Value = row("PE_CYTOLOGY_REM")
                        End If
                    Else
                        chkCytology.Checked = False
                        txtCytology.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_NEURO")) AndAlso row("PE_NEURO") = "Y" Then
                        chkNeurological.Checked = True
                        txtNeuorological.Disabled = False
                        If Not IsDBNull(row("PE_NEURO_REM")) Then
                            txtNeuorological.Value = row("PE_NEURO_REM")
                        End If
                    Else
                        chkNeurological.Checked = False
                        txtNeuorological.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_HEART")) AndAlso row("PE_HEART") = "Y" Then
                        chkHeart.Checked = True
                        txtheartVascular.Disabled = False
                        If Not IsDBNull(row("PE_HEART_REM")) Then
                            txtheartVascular.Value = row("PE_HEART_REM")
                        End If
                    Else
                        chkHeart.Checked = False
                        txtheartVascular.Disabled = True
                    End If

                    ' The PE_PELVIS columns are bound to chkVulva and txtVulva, and FillDTO writes
                    ' those controls back as IsVulva and Vulva.
                    If Not IsDBNull(row("PE_PELVIS")) AndAlso row("PE_PELVIS") = "Y" Then
                        chkVulva.Checked = True
                        txtVulva.Disabled = False
                        If Not IsDBNull(row("PE_PELVIS_REM")) Then
                            txtVulva.Value = row("PE_PELVIS_REM")
                        End If
                    Else
                        chkVulva.Checked = False
                        txtVulva.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_VAGINA")) AndAlso row("PE_VAGINA") = "Y" Then
                        chkVagina.Checked = True
                        txtVagina.Disabled = False
                        If Not IsDBNull(row("PE_VAGINA_REM")) Then
                            txtVagina.Value = row("PE_VAGINA_REM")
                        End If
                    Else
                        chkVagina.Checked = False
                        txtVagina.Disabled = True
                    End If


                    If Not IsDBNull(row("PE_FORNICES")) AndAlso row("PE_FORNICES") = "Y" Then
                        chkFornices.Checked = True
                        txtFornices.Disabled = False
                        If Not IsDBNull(row("PE_FORNICES_REM")) Then
                            txtFornices.Value = row("PE_FORNICES_REM")
                        End If
                    Else
                        chkFornices.Checked = False
                        txtFornices.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_UTERUS")) AndAlso row("PE_UTERUS") = "Y" Then
                        chkUterus.Checked = True
                        txtuterus.Disabled = False
                        If Not IsDBNull(row("PE_UTERUS_REM")) Then
                            txtuterus.Value = row("PE_UTERUS_REM")
                        End If
                    Else
                        chkUterus.Checked = False
                        txtuterus.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_CERVIX")) AndAlso row("PE_CERVIX") = "Y" Then
                        chkCervix.Checked = True
                        txtCervix.Disabled = False
                        If Not IsDBNull(row("PE_CERVIX_REM")) Then
                            txtCervix.Value = row("PE_CERVIX_REM")
                        End If
                    Else
                        chkCervix.Checked = False
                        txtCervix.Disabled = True
                    End If

                    If Not IsDBNull(row("PE_ADNEXA")) AndAlso row("PE_ADNEXA") = "Y" Then
                        chkAdnexa.Checked = True
                        txtAdnexa.Disabled = False
                        If Not IsDBNull(row("PE_ADNEXA_REM")) Then
                            txtAdnexa.Value = row("PE_ADNEXA_REM")
                        End If
                    Else
                        chkAdnexa.Checked = False
                        txtAdnexa.Disabled = True
                    End If

                    ' Ultrasound and assessment values are copied only when not null. A null
                    ' leaves the control holding whatever it had before this method ran.
                    If Not IsDBNull(row("US_DATE")) Then
                        txtDate.Value = row("US_DATE")
                    End If

                    If Not IsDBNull(row("US_GESTAGE")) Then
                        txtWeeks.Value = row("US_GESTAGE")
                    End If

                    If Not IsDBNull(row("US_AGEDURATION")) Then
                        ' Setting SelectedValue to a value absent from the list's items raises an
                        ' exception. The Catch below then reports the load failure, and every
                        ' field after this one stays unfilled.
                        ddlweeks.SelectedValue = row("US_AGEDURATION")
                    End If

                    If Not IsDBNull(row("US_GESTAGEDAYS")) Then
                        txtDays.Value = row("US_GESTAGEDAYS")
                    End If

                    If Not IsDBNull(row("US_AMNOFLUID")) Then
                        txtAmnoticFluid.Value = row("US_AMNOFLUID")
                    End If

                    If Not IsDBNull(row("US_PRESENTATION")) Then
                        txtPresentations.Value = row("US_PRESENTATION")
                    End If

                    If Not IsDBNull(row("ANC_MATURITY")) Then
                        txtMaturity.Value = row("ANC_MATURITY")
                    End If

                    If Not IsDBNull(row("US_PLASANTA")) Then
                        txtPlacenta.Value = row("US_PLASANTA")
                    End If

                    If Not IsDBNull(row("US_BPD")) Then
                        txtBPD.Value = row("US_BPD")
                    End If

                    If Not IsDBNull(row("US_FL")) Then
                        txtFL.Value = row("US_FL")
                    End If

                    If Not IsDBNull(row("US_AC")) Then
                        txtAC.Value = row("US_AC")
                    End If

                    If Not IsDBNull(row("US_EFW")) Then
                        txtEFW.Value = row("US_EFW")
                    End If

                    If Not IsDBNull(row("US_CRL")) Then
                        txtCRL.Value = row("US_CRL")
                    End If

                    If Not IsDBNull(row("US_PL")) Then
                        txtPL.Value = row("US_PL")
                    End If

                    If Not IsDBNull(row("US_GS")) Then
                        txtGS.Value = row("US_GS")
                    End If

                    If Not IsDBNull(row("US_YS")) Then
                        txtYS.Value = row("US_YS")
                    End If

                    If Not IsDBNull(row("US_NT")) Then
                        txtNT.Value = row("US_NT")
                    End If

                    If Not IsDBNull(row("US_HC")) Then
                        txtHC.Value = row("US_HC")
                    End If

                    If Not IsDBNull(row("US_AFI")) Then
                        txtAFI.Value = row("US_AFI")
                    End If

                    If Not IsDBNull(row("US_FH")) Then
                        txtFH.Value = row("US_FH")
                    End If

                    If Not IsDBNull(row("ANC_DOPPLER")) Then
                        txtDoppler.Value = row("ANC_DOPPLER")
                    End If

                    If Not IsDBNull(row("ANC_RATIO")) Then
                        txtRatio.Value = row("ANC_RATIO")
                    End If

                    If Not IsDBNull(row("ANC_ECTOPIC")) Then
                        txtEctopicUS.Value = row("ANC_ECTOPIC")
                    End If

                    If Not IsDBNull(row("US_COMMENTS")) Then
                        txtUSComments.Value = row("US_COMMENTS")
                    End If

                    If Not IsDBNull(row("US_GENDER")) Then
                        txtGenderDescs.Value = row("US_GENDER")
                    End If

                    If Not IsDBNull(row("DA_ASSESS")) Then
                        ' The same list rule as ddlweeks applies: the stored DA_ASSESS value must
                        ' exist among the radio list's items, or the load stops here.
                        rbtnlassessment.SelectedValue = row("DA_ASSESS")
                    End If

                    If Not IsDBNull(row("AND_PELVICASESDATE")) Then
                        txtpelvic.Value = row("AND_PELVICASESDATE")
                    End If

                    If Not IsDBNull(row("DA_ANTENOTES")) Then
                        txtAntenatalNotes.Value = row("DA_ANTENOTES")
                    End If

                    If Not IsDBNull(row("DA_GENETIC")) Then
                        txtGenCounselling.Value = row("DA_GENETIC")
                    End If

                Else
                    'No notes for this visit: get the patient's current pregnancy from other visits.
                    dttable = objBLL.LoadAntenatalNotes(0, Request("PT_NO").ToString(), "", Nothing, Nothing)

                    ' This fallback looks the patient up by number with key 0. If the PT_NO
                    ' request value is missing, ToString throws and control lands in the Catch
                    ' with the load-failure message.
                    If (Not dttable Is Nothing) AndAlso (dttable.Rows.Count > 0) Then

                        ' Only history and discussion fields are filled on this path; the physical
                        ' exam and ultrasound controls keep their rendered values. Status 'C' with
                        ' the earlier start key lets the save continue the existing course.
                        LoadHistoryAndDiscussionDetails(dttable)
                        Dim row As DataRow = dttable.Rows(0)
                        hidStartOpnKey.Value = IIf(IsDBNull(row("ANN_STARTOPNKEY")), 0, row("ANN_STARTOPNKEY"))
                        selCoursestatus.Value = "C"
                    Else
                        ' With no notes anywhere for the patient, the form starts a new course
                        ' with status 'N' and start key 0. btSave_Click then saves StartOpnKey 0
                        ' and shows neither prompt, because the 'N' prompt needs a non-zero start
                        ' key.
                        hidStartOpnKey.Value = 0
                        selCoursestatus.Value = "N"
                    End If
                End If
            Else
                'Get the patient's current pregnancy from other visits.
                dttable = objBLL.LoadAntenatalNotes(0, Request("PT_NO").ToString(), "", Nothing, Nothing)

                ' This is the same patient-level fallback, reached when no consultation exists for
                ' the visit. It differs from the inner one only in that hidOPNKey is never set on
                ' this path.
                If (Not dttable Is Nothing) AndAlso (dttable.Rows.Count > 0) Then

                    LoadHistoryAndDiscussionDetails(dttable)
                    Dim row As DataRow = dttable.Rows(0)
                    hidStartOpnKey.Value = IIf(IsDBNull(row("ANN_STARTOPNKEY")), 0, row("ANN_STARTOPNKEY"))
                    selCoursestatus.Value = "C"
                Else
                    hidStartOpnKey.Value = 0
                    selCoursestatus.Value = "N"
                End If
            End If
            RunScript("setDatePicker();")
            RunScript("Initialisedatepick();")
            Exit Sub


        Catch ex As Exception
            ' The log entry joins the method name, the exception message and the raw request URL,
            ' and passes the exception itself. The user sees only the generic message. Because the
            ' whole load shares one Try, one failing field stops every field after it.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to load the notes.');")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the obstetric history, menstrual history, dating and discussion sections from row 0 of
    ''' the given table. Callers must pass at least one row, since Rows(0) throws otherwise. All
    ''' three loading paths in LoadAntenatalNotes use it, so a change here affects each of them.
    ''' </summary>
    Public Sub LoadHistoryAndDiscussionDetails(_dtNotes As DataTable)
        Dim objGenFunctions As New GenFunction
        Dim row As DataRow = _dtNotes.Rows(0)
        If Not IsDBNull(row("GRAVIDA")) Then
            txtGravida.Value = row("GRAVIDA").ToString
        End If

        If Not IsDBNull(row("para")) Then
            txtPara.Value = row("para").ToString
        End If

        ' Counts of zero are left blank instead of shown as 0. Example: TOT_ABORTION 0 leaves
        ' txttotabortions empty, and on save btSave_Click turns the empty box back into 0, so the
        ' stored value survives the round trip.
        If Not IsDBNull(row("TOT_LIVE_BIRTH")) Then
            If Not row("TOT_LIVE_BIRTH") = 0 Then
                txtlivebirth.Value = row("TOT_LIVE_BIRTH")
            End If
        End If

        If Not IsDBNull(row("TOT_ABORTION")) Then
            If Not row("TOT_ABORTION") = 0 Then
                txttotabortions.Value = row("TOT_ABORTION")
            End If
        End If

        If Not IsDBNull(row("TOT_ECTOPIC")) Then
            If Not row("TOT_ECTOPIC") = 0 Then
                txtEctopic.Value = row("TOT_ECTOPIC")
            End If
        End If

        If Not IsDBNull(row("TOT_STILLBIRTH")) Then
            If Not row("TOT_STILLBIRTH") = 0 Then
                txtStillbirths.Value = row("TOT_STILLBIRTH")
            End If
        End If

        ' ANN_MENARCH and ANN_MARITAL are compared with the string '0', unlike the numeric counts
        ' above. A stored '0' is shown as blank, and any other value is copied as it stands.
        If Not IsDBNull(row("ANN_MENARCH")) Then
            If Not row("ANN_MENARCH") = "0" Then
                txtmenarcheyear.Value = row("ANN_MENARCH")
            End If
        End If

        If Not IsDBNull(row("LMP_CYCLE")) Then
            txtprevCycles.Value = row("LMP_CYCLE")
        End If

        If Not IsDBNull(row("ANN_MARITAL")) Then
            If Not row("ANN_MARITAL") = "0" Then
                txtMaritalYear.Value = row("ANN_MARITAL")
            End If
        End If

        ' Dates are written as dd/MM/yyyy, the same pattern FillDTO and btSave_Click parse with.
        ' Changing the format on one side alone breaks the load-and-save round trip.
        If Not IsDBNull(row("LMP")) Then
            txtLMP.Value = objGenFunctions.GetDateString(row("LMP"), "dd/MM/yyyy")
        End If

        If Not IsDBNull(row("EDD")) Then
            txtEstimated.Value = objGenFunctions.GetDateString(row("EDD"), "dd/MM/yyyy")
        End If

        ' Any value other than 'Y', null included, selects 'N'. FillDTO reads this list back as
        ' the Boolean LMPconfident, true only for 'Y'.
        If Not IsDBNull(row("LMP_CONFIDENT")) AndAlso row("LMP_CONFIDENT") = "Y" Then
            rbtnlconfident.SelectedValue = "Y"
        Else
            rbtnlconfident.SelectedValue = "N"
        End If


        ' When no ultrasound date is stored but an EDD is, the box is unchecked and disabled yet
        ' shows the EDD. FillDTO reads txtUS only while chkUS is checked, so that displayed EDD is
        ' not saved as an ultrasound date. When both columns are null, the controls are left
        ' untouched.
        If Not IsDBNull(row("US")) Then
            chkUS.Checked = True
            txtUS.Disabled = False
            txtUS.Value = objGenFunctions.GetDateString(row("US"), "dd/MM/yyyy")
        ElseIf Not IsDBNull(row("EDD")) Then
            chkUS.Checked = False
            txtUS.Disabled = True
            txtUS.Value = objGenFunctions.GetDateString(row("EDD"), "dd/MM/yyyy")
        End If


        ' The revised EDD follows the same rule as the ultrasound date, including showing the
        ' plain EDD in a disabled box when no revision is stored.
        If Not IsDBNull(row("EDD_REVISED")) Then
            chkRevisedEDD.Checked = True
            txtRevised.Disabled = False
            txtRevised.Value = objGenFunctions.GetDateString(row("EDD_REVISED"), "dd/MM/yyyy")
        ElseIf Not IsDBNull(row("EDD")) Then
            chkRevisedEDD.Checked = False
            txtRevised.Disabled = True
            txtRevised.Value = objGenFunctions.GetDateString(row("EDD"), "dd/MM/yyyy")
        End If

        ' These four values are also blank when zero. Unlike the four counts that btSave_Click
        ' defaults to 0, an empty neonatal death, total pregnancy or birth weight box is skipped
        ' by FillDTO. The DTO then keeps the value it was constructed with.
        If Not IsDBNull(row("TOT_NEONATAL_DEATH")) Then
            If Not row("TOT_NEONATAL_DEATH") = 0 Then
                txtneonataldeath.Value = row("TOT_NEONATAL_DEATH")
            End If
        End If

        If Not IsDBNull(row("TOT_PREGNANCY")) Then
            If Not row("TOT_PREGNANCY") = 0 Then
                txttotalpregnancies.Value = row("TOT_PREGNANCY")
            End If
        End If

        If Not IsDBNull(row("HEAVY_BIRTH_WEIGHT")) Then
            If Not row("HEAVY_BIRTH_WEIGHT") = 0 Then
                txtheavybirthweight.Value = row("HEAVY_BIRTH_WEIGHT")
            End If
        End If

        If Not IsDBNull(row("LOW_BIRTH_WEIGHT")) Then
            If Not row("LOW_BIRTH_WEIGHT") = 0 Then
                txtlowestbirthweight.Value = row("LOW_BIRTH_WEIGHT")
            End If
        End If

        If Not IsDBNull(row("ANC_AANEMIA")) Then
            txtAanemia.Value = row("ANC_AANEMIA")
        End If

        If Not IsDBNull(row("ANC_UTI")) Then
            txtUTI.Value = row("ANC_UTI")
        End If

        If Not IsDBNull(row("ANC_TORCHINFEC")) Then
            txtTorchInf.Value = row("ANC_TORCHINFEC")
        End If

        If Not IsDBNull(row("ANC_OTHERS")) Then
            txtOthers.Value = row("ANC_OTHERS")
        End If

        If Not IsDBNull(row("MICTURITION")) Then
            txtMicturition.Value = row("MICTURITION")
        End If

        If Not IsDBNull(row("BOWELS")) Then
            txtBowels.Value = row("BOWELS")
        End If

        If Not IsDBNull(row("DYMENO")) Then
            txtDymenorrhoea.Value = row("DYMENO")
        End If

        If Not IsDBNull(row("FLOW")) Then
            txtFlow.Value = row("FLOW")
        End If


        ' The three bleeding lists use the same 'Y'-or-'N' rule as LMP_CONFIDENT. FillDTO writes
        ' them back as the strings 'Y' and 'N' rather than as Booleans.
        If Not IsDBNull(row("IMB")) AndAlso row("IMB") = "Y" Then
            rbtnlMenstrualBleeding.SelectedValue = "Y"
        Else
            rbtnlMenstrualBleeding.SelectedValue = "N"
        End If

        If Not IsDBNull(row("PCB")) AndAlso row("PCB") = "Y" Then
            rbtnlCoitlableeding.SelectedValue = "Y"
        Else
            rbtnlCoitlableeding.SelectedValue = "N"
        End If

        If Not IsDBNull(row("PMB")) AndAlso row("PMB") = "Y" Then
            rbtnlMenipausalbleeding.SelectedValue = "Y"
        Else
            rbtnlMenipausalbleeding.SelectedValue = "N"
        End If

        ' Discussion items use the same checkbox-and-remark rule as the examination items in
        ' LoadAntenatalNotes. Only a flag of exactly 'Y' enables and fills the remark box.
        If Not IsDBNull(row("DT_SMOKE")) AndAlso row("DT_SMOKE") = "Y" Then
            chkSmoking.Checked = True
            txtSmoking.Disabled = False
            If Not IsDBNull(row("DT_SMOKEREM")) Then
                txtSmoking.Value = row("DT_SMOKEREM")
            End If
        Else
            chkSmoking.Checked = False
            txtSmoking.Disabled = True
        End If

        If Not IsDBNull(row("DT_ALCOHOL")) AndAlso row("DT_ALCOHOL") = "Y" Then
            chkAlcohol.Checked = True
            txtAlcohol.Disabled = False
            If Not IsDBNull(row("DT_ALCOHOLREM")) Then
                txtAlcohol.Value = row("DT_ALCOHOLREM")
            End If
        Else
            chkAlcohol.Checked = False
            txtAlcohol.Disabled = True
        End If

        If Not IsDBNull(row("DT_DRUG")) AndAlso row("DT_DRUG") = "Y" Then
            chkDruguse.Checked = True
            txtDruguse.Disabled = False
            If Not IsDBNull(row("DT_DRUGREM")) Then
                txtDruguse.Value = row("DT_DRUGREM")
            End If
        Else
            chkDruguse.Checked = False
            txtDruguse.Disabled = True
        End If

        If Not IsDBNull(row("DT_WORKPLAN")) AndAlso row("DT_WORKPLAN") = "Y" Then
            chkworkplan.Checked = True
            txtworkplan.Disabled = False
            If Not IsDBNull(row("DT_WORKPLANREM")) Then
                txtworkplan.Value = row("DT_WORKPLANREM")
            End If
        Else
            chkworkplan.Checked = False
            txtworkplan.Disabled = True
        End If

        If Not IsDBNull(row("DT_EXERCISE")) AndAlso row("DT_EXERCISE") = "Y" Then
            chkexercise.Checked = True
            txtexercise.Disabled = False
            If Not IsDBNull(row("DT_EXERCISEREM")) Then
                txtexercise.Value = row("DT_EXERCISEREM")
            End If
        Else
            chkexercise.Checked = False
            txtexercise.Disabled = True
        End If

        If Not IsDBNull(row("DT_COITUS")) AndAlso row("DT_COITUS") = "Y" Then
            chkCoitus.Checked = True
            txtCoitus.Disabled = False
            If Not IsDBNull(row("DT_COITUSREM")) Then
                txtCoitus.Value = row("DT_COITUSREM")
            End If
        Else
            chkCoitus.Checked = False
            txtCoitus.Disabled = True
        End If

        If Not IsDBNull(row("DT_REST")) AndAlso row("DT_REST") = "Y" Then
            chkRest.Checked = True
            txtRest.Disabled = False
            If Not IsDBNull(row("DT_RESTREM")) Then
                txtRest.Value = row("DT_RESTREM")
            End If
        Else
            chkRest.Checked = False
            txtRest.Disabled = True
        End If


        If Not IsDBNull(row("DT_TRAVEL")) AndAlso row("DT_TRAVEL") = "Y" Then
            chkTravel.Checked = True
            txtTravel.Disabled = False
            If Not IsDBNull(row("DT_TRAVELREM")) Then
                txtTravel.Value = row("DT_TRAVELREM")
            End If
        Else
            chkTravel.Checked = False
            txtTravel.Disabled = True
        End If

        If Not IsDBNull(row("DT_PREMATURE")) AndAlso row("DT_PREMATURE") = "Y" Then
            chkPremature.Checked = True
            txtpremature.Disabled = False
            If Not IsDBNull(row("DT_PREMATUREREM")) Then
                txtpremature.Value = row("DT_PREMATUREREM")
            End If
        Else
            chkPremature.Checked = False
            txtpremature.Disabled = True
        End If


        If Not IsDBNull(row("DT_PREGNANCY")) AndAlso row("DT_PREGNANCY") = "Y" Then
            chkPregComplications.Checked = True
            txtComplications.Disabled = False
            If Not IsDBNull(row("DT_PREGNANCYREM")) Then
                txtComplications.Value = row("DT_PREGNANCYREM")
            End If
        Else
            chkPregComplications.Checked = False
            txtComplications.Disabled = True
        End If

        If Not IsDBNull(row("DT_PRENATAL")) AndAlso row("DT_PRENATAL") = "Y" Then
            chkprenatalclass.Checked = True
            txtprenatalclasses.Disabled = False
            If Not IsDBNull(row("DT_PRENATALREM")) Then
                txtprenatalclasses.Value = row("DT_PRENATALREM")
            End If
        Else
            chkprenatalclass.Checked = False
            txtprenatalclasses.Disabled = True
        End If

        If Not IsDBNull(row("DT_DENTAL")) AndAlso row("DT_DENTAL") = "Y" Then
            chkdentalcare.Checked = True
            txtDentalCare.Disabled = False
            If Not IsDBNull(row("DT_DENTALREM")) Then
                txtDentalCare.Value = row("DT_DENTALREM")
            End If
        Else
            chkdentalcare.Checked = False
            txtDentalCare.Disabled = True
        End If

        If Not IsDBNull(row("ANC_RSKJVD")) AndAlso row("ANC_RSKJVD") = "Y" Then
            chkRiskIVD.Checked = True
            txtRiskIVD.Disabled = False
            If Not IsDBNull(row("ANC_RSKJVDREM")) Then
                txtRiskIVD.Value = row("ANC_RSKJVDREM")
            End If
        Else
            chkRiskIVD.Checked = False
            txtRiskIVD.Disabled = True
        End If

        If Not IsDBNull(row("DT_BREASTFEED")) AndAlso row("DT_BREASTFEED") = "Y" Then
            chkBrestfeeding.Checked = True
            txtBreastfeed.Disabled = False
            If Not IsDBNull(row("DT_BREASTFEEDREM")) Then
                txtBreastfeed.Value = row("DT_BREASTFEEDREM")
            End If
        Else
            chkBrestfeeding.Checked = False
            txtBreastfeed.Disabled = True
        End If

        If Not IsDBNull(row("DT_NUTRITION")) AndAlso row("DT_NUTRITION") = "Y" Then
            chkNutrition.Checked = True
            txtNutrition.Disabled = False
            If Not IsDBNull(row("DT_NUTRITIONREM")) Then
                txtNutrition.Value = row("DT_NUTRITIONREM")
            End If
        Else
            chkNutrition.Checked = False
            txtNutrition.Disabled = True
        End If

        If Not IsDBNull(row("DT_DIET")) AndAlso row("DT_DIET") = "Y" Then
            chkDiet.Checked = True
            txtDiet.Disabled = False
            If Not IsDBNull(row("DT_DIETREM")) Then
                txtDiet.Value = row("DT_DIETREM")
            End If
        Else
            chkDiet.Checked = False
            txtDiet.Disabled = True
        End If

        If Not IsDBNull(row("DT_BREASTCARE")) AndAlso row("DT_BREASTCARE") = "Y" Then
            chkBreastCare.Checked = True
            txtBreastCare.Disabled = False
            If Not IsDBNull(row("DT_BREASTCAREREM")) Then
                txtBreastCare.Value = row("DT_BREASTCAREREM")
            End If
        Else
            chkBreastCare.Checked = False
            txtBreastCare.Disabled = True
        End If

        If Not IsDBNull(row("DT_FMCOUNTS")) AndAlso row("DT_FMCOUNTS") = "Y" Then
            chkFMCounts.Checked = True
            txtFMcount.Disabled = False
            If Not IsDBNull(row("DT_FMCOUNTSREM")) Then
                txtFMcount.Value = row("DT_FMCOUNTSREM")
            End If
        Else
            chkFMCounts.Checked = False
            txtFMcount.Disabled = True
        End If

        If Not IsDBNull(row("DT_PAINRELIEF")) AndAlso row("DT_PAINRELIEF") = "Y" Then
            chkPainRelief.Checked = True
            txtPainRelief.Disabled = False
            ' DataRow column lookup falls back to a case-insensitive match, so the lower-case
            ' suffix still finds the remark column when only an upper-case name exists.
            If Not IsDBNull(row("DT_PAINRELIEFrem")) Then
                txtPainRelief.Value = row("DT_PAINRELIEFrem")
            End If
        Else
            chkPainRelief.Checked = False
            txtPainRelief.Disabled = True
        End If

        If Not IsDBNull(row("DT_DELIVERYTYPE")) AndAlso row("DT_DELIVERYTYPE") = "Y" Then
            chkDeliveryType.Checked = True
            txtDeliveryType.Disabled = False
            If Not IsDBNull(row("DT_DELIVERYTYPEREM")) Then
                txtDeliveryType.Value = row("DT_DELIVERYTYPEREM")
            End If
        Else
            chkDeliveryType.Checked = False
            txtDeliveryType.Disabled = True
        End If

        If Not IsDBNull(row("DT_LABOURSUPP")) AndAlso row("DT_LABOURSUPP") = "Y" Then
            chkLabourSupport.Checked = True
            txtLabourSupport.Disabled = False
            If Not IsDBNull(row("DT_LABOURSUPPREM")) Then
                txtLabourSupport.Value = row("DT_LABOURSUPPREM")
            End If
        Else
            chkLabourSupport.Checked = False
            txtLabourSupport.Disabled = True
        End If

        If Not IsDBNull(row("DT_EARLYDISCHARGE")) AndAlso row("DT_EARLYDISCHARGE") = "Y" Then
            chkEarlydischarge.Checked = True
            txtEarlydischarge.Disabled = False
            If Not IsDBNull(row("DT_EARLYDISCHARGEREM")) Then
                txtEarlydischarge.Value = row("DT_EARLYDISCHARGEREM")
            End If
        Else
            chkEarlydischarge.Checked = False
            txtEarlydischarge.Disabled = True
        End If

        If Not IsDBNull(row("DT_CIRCUM")) AndAlso row("DT_CIRCUM") = "Y" Then
            chkCircumcision.Checked = True
            txtCircumcision.Disabled = False
            If Not IsDBNull(row("DT_CIRCUMREM")) Then
                txtCircumcision.Value = row("DT_CIRCUMREM")
            End If
        Else
            chkCircumcision.Checked = False
            txtCircumcision.Disabled = True
        End If

        If Not IsDBNull(row("DT_ROOM")) AndAlso row("DT_ROOM") = "Y" Then
            chkRoomin.Checked = True
            txtRoomin.Disabled = False
            If Not IsDBNull(row("DT_ROOMREM")) Then
                txtRoomin.Value = row("DT_ROOMREM")
            End If
        Else
            chkRoomin.Checked = False
            txtRoomin.Disabled = True
        End If

        If Not IsDBNull(row("ANC_DTOTHER")) AndAlso row("ANC_DTOTHER") = "Y" Then
            chkOthers.Checked = True
            txtDiscussionOthers.Disabled = False
            If Not IsDBNull(row("ANC_DTOTHERSREM")) Then
                txtDiscussionOthers.Value = row("ANC_DTOTHERSREM")
            End If
        Else
            chkOthers.Checked = False
            txtDiscussionOthers.Disabled = True
        End If

    End Sub
    ''' <summary>
    ''' Registers a script block for this response. The key joins a 14-digit timestamp with the text
    ''' of Rnd's next random fraction, so repeated scripts within the same second get separate keys.
    ''' ScriptManager ignores a second block registered with a type and key already used. The final
    ''' True makes ScriptManager add the script tags itself. addScriptTag instead wraps the code in
    ''' a jQuery document-ready handler, and no caller shown passes it.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then Script = "$(document).ready(function() {   " & Script & "});"
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub
    ''' <summary>
    ''' Builds a new AntenatalDTO from the posted form values without touching the database.
    ''' btSave_Click adds the counts, gravida, para and start key, which this method leaves out.
    ''' Text is trimmed, most fields have single quotes replaced with spaces, and empty boxes leave
    ''' their property unset. There is no Try here, so any conversion error propagates to the
    ''' caller's Catch.
    ''' </summary>
    Public Function FillDTO() As Cylaza.Sysatro.CAS.Core.AntenatalDTO
        Dim objAntenatal As New Cylaza.Sysatro.CAS.Core.AntenatalDTO
        Dim objGen As New GenFunction
        ' Menarche year, marital year and UTI are trimmed but keep any single quotes, unlike most
        ' text fields here.
        If Not txtmenarcheyear.Value = "" Then objAntenatal.Menarcheyear = txtmenarcheyear.Value.Trim()
        If Not txtprevCycles.Value = "" Then objAntenatal.PrevCycles = txtprevCycles.Value.Trim().Replace("'", " ")
        If Not txtMaritalYear.Value = "" Then objAntenatal.MaritalYear = txtMaritalYear.Value.Trim()
        ' Dates are parsed with the dd/MM/yyyy pattern that the loader writes. ConvertToDate's
        ' Boolean result is not checked here; btSave_Click has already tested LMP and EDD before
        ' calling this method.
        If Not txtLMP.Value = "" Then objGen.ConvertToDate(txtLMP.Value, objAntenatal.LMP, "dd/MM/yyyy")
        If Not txtEstimated.Value = "" Then objGen.ConvertToDate(txtEstimated.Value, objAntenatal.EDD, "dd/MM/yyyy")


        ' The result is True only for 'Y'; an empty or any other selection gives False. The
        ' empty-string test does not change the outcome.
        If Not rbtnlconfident.SelectedValue = "" AndAlso rbtnlconfident.SelectedValue = "Y" Then
            objAntenatal.LMPconfident = True
        Else
            objAntenatal.LMPconfident = False
        End If

        ' This read is tied to the checkbox: with chkUS unchecked, UltraSound is never set,
        ' whatever txtUS displays. RevisedEDD below follows the same rule.
        If chkUS.Checked Then
            If Not txtUS.Value = "" Then objGen.ConvertToDate(txtUS.Value, objAntenatal.UltraSound, "dd/MM/yyyy")
        End If

        If chkRevisedEDD.Checked Then
            If Not txtRevised.Value = "" Then objGen.ConvertToDate(txtRevised.Value, objAntenatal.RevisedEDD, "dd/MM/yyyy")
        End If

        ' CInt rounds halves to even, so '2.5' gives 2 and '3.5' gives 4, while CDbl keeps
        ' fractions. Both throw on non-numeric text, which btSave_Click then reports as a generic
        ' save failure.
        If Not txtneonataldeath.Value = "" Then objAntenatal.TotalNeonatalDeath = CInt(txtneonataldeath.Value.Trim())
        If Not txtheavybirthweight.Value = "" Then objAntenatal.HeavyBirthWt = CDbl(txtheavybirthweight.Value.Trim())

        If Not txttotalpregnancies.Value = "" Then objAntenatal.TotalPregnancy = CInt(txttotalpregnancies.Value.Trim())
        If Not txtlowestbirthweight.Value = "" Then objAntenatal.LowBirthWt = CDbl(txtlowestbirthweight.Value.Trim())

        If Not txtAanemia.Value = "" Then objAntenatal.Aanemia = txtAanemia.Value.Trim().Replace("'", " ")
        If Not txtUTI.Value = "" Then objAntenatal.UTI = txtUTI.Value.Trim()
        If Not txtTorchInf.Value = "" Then objAntenatal.TorchInfections = txtTorchInf.Value.Trim().Replace("'", " ")
        If Not txtOthers.Value = "" Then objAntenatal.HistoryOthers = txtOthers.Value.Trim().Replace("'", " ")

        If Not txtMicturition.Value = "" Then objAntenatal.Micturition = txtMicturition.Value.Trim().Replace("'", " ")
        If Not txtBowels.Value = "" Then objAntenatal.Bowels = txtBowels.Value.Trim().Replace("'", " ")
        If Not txtFlow.Value = "" Then objAntenatal.Flow = txtFlow.Value.Trim().Replace("'", " ")
        If Not txtDymenorrhoea.Value = "" Then objAntenatal.Dymenorr = txtDymenorrhoea.Value.Trim().Replace("'", " ")

        ' PMB, IMB and PCB are stored as the strings 'Y' or 'N'. Anything but an explicit 'Y'
        ' selection gives 'N'.
        If Not rbtnlMenipausalbleeding.SelectedValue = "" AndAlso rbtnlMenipausalbleeding.SelectedValue = "Y" Then
            objAntenatal.PMB = "Y"
        Else
            objAntenatal.PMB = "N"
        End If
        If Not rbtnlMenstrualBleeding.SelectedValue = "" AndAlso rbtnlMenstrualBleeding.SelectedValue = "Y" Then
            objAntenatal.IMB = "Y"
        Else
            objAntenatal.IMB = "N"
        End If


        If Not rbtnlCoitlableeding.SelectedValue = "" AndAlso rbtnlCoitlableeding.SelectedValue = "Y" Then
            objAntenatal.PCB = "Y"
        Else
            objAntenatal.PCB = "N"
        End If

        If Not txtphyexmdate.Value = "" Then objGen.ConvertToDate(txtphyexmdate.Value, objAntenatal.PhyExamdate, "dd/MM/yyyy")

        ' Each examination item writes a flag and a remark. Checked gives True plus the cleaned
        ' remark text, possibly empty. Unchecked gives False plus an empty remark, so a remark
        ' left in an unchecked box is discarded.
        If chkHeadNeckthyroid.Checked Then
            objAntenatal.IsHeadNeck = True
            objAntenatal.headNeckThyroid = txtHeadNeck.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsHeadNeck = False
            objAntenatal.headNeckThyroid = ""
        End If

        If chkENT.Checked Then
            objAntenatal.IsENT = True
            objAntenatal.ENT = txtENT.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsENT = False
            objAntenatal.ENT = ""
        End If

        If chkTeeth.Checked Then
            objAntenatal.IsTeeth = True
            objAntenatal.Teeth = txtTeeth.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsTeeth = False
            objAntenatal.Teeth = ""
        End If

        If chkBreastNipple.Checked Then
            objAntenatal.IsBreast = True
            objAntenatal.BreastOrNipple = txtBreastNipple.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsBreast = False
            objAntenatal.BreastOrNipple = ""
        End If

        If chkRespiratorySystem.Checked Then
            objAntenatal.IsRespiratory = True
            objAntenatal.Respiratory = txtRespiratory.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsRespiratory = False
            objAntenatal.Respiratory = ""
        End If

        If chkAbdomen.Checked Then
            objAntenatal.IsAbdomen = True
            objAntenatal.Abdomen = txtAbdomen.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsAbdomen = False
            objAntenatal.Abdomen = ""
        End If

        If chkCytology.Checked Then
            objAntenatal.IsCytology = True
            objAntenatal.Cytology = txtCytology.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsCytology = False
            objAntenatal.Cytology = ""
        End If

        If chkNeurological.Checked Then
            objAntenatal.IsNueorological = True
            objAntenatal.Nueorological = txtNeuorological.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsNueorological = False
            objAntenatal.Nueorological = ""
        End If

        If chkHeart.Checked Then
            objAntenatal.IsHeartVascular = True
            objAntenatal.HeartVascular = txtheartVascular.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsHeartVascular = False
            objAntenatal.HeartVascular = ""
        End If

        If chkVulva.Checked Then
            objAntenatal.IsVulva = True
            objAntenatal.Vulva = txtVulva.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsVulva = False
            objAntenatal.Vulva = ""
        End If

        If chkVagina.Checked Then
            objAntenatal.Isvagina = True
            objAntenatal.vagina = txtVagina.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.Isvagina = False
            objAntenatal.vagina = ""
        End If

        If chkFornices.Checked Then
            objAntenatal.IsFornices = True
            objAntenatal.Fornices = txtFornices.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsFornices = False
            objAntenatal.Fornices = ""
        End If

        If chkUterus.Checked Then
            objAntenatal.IsUterus = True
            objAntenatal.Uterus = txtuterus.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsUterus = False
            objAntenatal.Uterus = ""
        End If

        If chkCervix.Checked Then
            objAntenatal.IsCervix = True
            objAntenatal.Cervix = txtCervix.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsCervix = False
            objAntenatal.Cervix = ""
        End If

        If chkAdnexa.Checked Then
            objAntenatal.IsAdnexa = True
            objAntenatal.Adnexa = txtAdnexa.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsAdnexa = False
            objAntenatal.Adnexa = ""
        End If

        If Not txtDate.Value = "" Then objGen.ConvertToDate(txtDate.Value, objAntenatal.UltraSounddate, "dd/MM/yyyy")
        ' Week and day values follow the CInt rules above. ddlweeks supplies the unit for the week
        ' value and is copied only when something is selected.
        If Not txtWeeks.Value = "" Then objAntenatal.USgestAge = CInt(txtWeeks.Value.Trim())
        If Not ddlweeks.SelectedValue = "" Then objAntenatal.USAgeDurationUnit = ddlweeks.SelectedValue
        If Not txtDays.Value = "" Then objAntenatal.USGestAgedays = CInt(txtDays.Value.Trim())
        If Not txtAmnoticFluid.Value = "" Then objAntenatal.USAmnofluid = txtAmnoticFluid.Value.Trim().Replace("'", " ")
        If Not txtPresentations.Value = "" Then objAntenatal.USPresentations = txtPresentations.Value.Trim().Replace("'", " ")
        If Not txtMaturity.Value = "" Then objAntenatal.USmaturity = txtMaturity.Value.Trim().Replace("'", " ")
        If Not txtPlacenta.Value = "" Then objAntenatal.USPlacenta = txtPlacenta.Value.Trim().Replace("'", " ")
        If Not txtBPD.Value = "" Then objAntenatal.USBPD = txtBPD.Value.Trim().Replace("'", " ")
        If Not txtFL.Value = "" Then objAntenatal.USFL = txtFL.Value.Trim().Replace("'", " ")
        If Not txtAC.Value = "" Then objAntenatal.USAC = txtAC.Value.Trim().Replace("'", " ")
        If Not txtEFW.Value = "" Then objAntenatal.USEFW = txtEFW.Value.Trim().Replace("'", " ")
        If Not txtCRL.Value = "" Then objAntenatal.USCRL = txtCRL.Value.Trim().Replace("'", " ")
        If Not txtPL.Value = "" Then objAntenatal.USPL = txtPL.Value.Trim().Replace("'", " ")
        If Not txtGS.Value = "" Then objAntenatal.USGS = txtGS.Value.Trim().Replace("'", " ")
        If Not txtYS.Value = "" Then objAntenatal.USYS = txtYS.Value.Trim().Replace("'", " ")
        If Not txtNT.Value = "" Then objAntenatal.USNT = txtNT.Value.Trim().Replace("'", " ")
        If Not txtHC.Value = "" Then objAntenatal.USHC = txtHC.Value.Trim().Replace("'", " ")
        If Not txtAFI.Value = "" Then objAntenatal.USAFI = txtAFI.Value.Trim().Replace("'", " ")
        If Not txtFH.Value = "" Then objAntenatal.USFH = txtFH.Value.Trim().Replace("'", " ")
        If Not txtDoppler.Value = "" Then objAntenatal.USDOPPLER = txtDoppler.Value.Trim().Replace("'", " ")
        If Not txtRatio.Value = "" Then objAntenatal.USRATIO = txtRatio.Value.Trim().Replace("'", " ")
        If Not txtEctopicUS.Value = "" Then objAntenatal.USECTOPIC = txtEctopicUS.Value.Trim().Replace("'", " ")
        If Not txtUSComments.Value = "" Then objAntenatal.USComments = txtUSComments.Value.Trim().Replace("'", " ")
        If Not txtGenderDescs.Value = "" Then objAntenatal.USGenderDesc = txtGenderDescs.Value.Trim().Replace("'", " ")
        ' DeliveryAssesss takes the raw selected value. PelvicAssessdate uses the same dd/MM/yyyy
        ' parse as the other dates.
        If Not rbtnlassessment.SelectedValue = "" Then objAntenatal.DeliveryAssesss = rbtnlassessment.SelectedValue
        If Not txtpelvic.Value = "" Then objGen.ConvertToDate(txtpelvic.Value, objAntenatal.PelvicAssessdate, "dd/MM/yyyy")
        If Not txtAntenatalNotes.Value = "" Then objAntenatal.AntenatalNotes = txtAntenatalNotes.Value.Trim().Replace("'", " ")
        If Not txtGenCounselling.Value = "" Then objAntenatal.GeneticCounselling = txtGenCounselling.Value.Trim().Replace("'", " ")

        ' Discussion items mirror the examination items: the checkbox sets the Is flag, and only a
        ' checked item keeps its remark text.
        If chkSmoking.Checked Then
            objAntenatal.IsSmoking = True
            objAntenatal.Smoking = txtSmoking.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsSmoking = False
            objAntenatal.Smoking = ""
        End If

        If chkAlcohol.Checked Then
            objAntenatal.IsAlcohol = True
            objAntenatal.Alcohol = txtAlcohol.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsAlcohol = False
            objAntenatal.Alcohol = ""
        End If

        If chkDruguse.Checked Then
            objAntenatal.IsDrugUse = True
            objAntenatal.DrugUse = txtDruguse.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsDrugUse = False
            objAntenatal.DrugUse = ""
        End If

        If chkworkplan.Checked Then
            objAntenatal.IsWorkPlan = True
            objAntenatal.WorkPlan = txtworkplan.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsWorkPlan = False
            objAntenatal.WorkPlan = ""
        End If

        If chkexercise.Checked Then
            objAntenatal.IsExcercise = True
            objAntenatal.Excercise = txtexercise.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsExcercise = False
            objAntenatal.Excercise = ""
        End If

        If chkCoitus.Checked Then
            objAntenatal.IsCoitus = True
            objAntenatal.Coitus = txtCoitus.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsCoitus = False
            objAntenatal.Coitus = ""
        End If

        If chkRest.Checked Then
            objAntenatal.IsRest = True
            objAntenatal.Rest = txtRest.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsRest = False
            objAntenatal.Rest = ""
        End If

        If chkTravel.Checked Then
            objAntenatal.IsTravel = True
            objAntenatal.Travel = txtTravel.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsTravel = False
            objAntenatal.Travel = ""
        End If

        If chkPremature.Checked Then
            objAntenatal.IsPremature = True
            objAntenatal.Premature = txtpremature.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsPremature = False
            objAntenatal.Premature = ""
        End If

        If chkPregComplications.Checked Then
            objAntenatal.IsPregComplication = True
            objAntenatal.PregComplication = txtComplications.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsPregComplication = False
            objAntenatal.PregComplication = ""
        End If

        If chkprenatalclass.Checked Then
            objAntenatal.IsPrenatalcourse = True
            objAntenatal.Prenatalcourse = txtprenatalclasses.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsPrenatalcourse = False
            objAntenatal.Prenatalcourse = ""
        End If

        If chkdentalcare.Checked Then
            objAntenatal.IsDentalCare = True
            objAntenatal.DentalCare = txtDentalCare.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsDentalCare = False
            objAntenatal.DentalCare = ""
        End If

        If chkRiskIVD.Checked Then
            objAntenatal.IsRiskIVD = True
            objAntenatal.RiskIVD = txtRiskIVD.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsRiskIVD = False
            objAntenatal.RiskIVD = ""
        End If

        If chkBrestfeeding.Checked Then
            objAntenatal.IsBreastfeeding = True
            objAntenatal.Breastfeeding = txtBreastfeed.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsBreastfeeding = False
            objAntenatal.Breastfeeding = ""
        End If

        If chkNutrition.Checked Then
            objAntenatal.IsNutrition = True
            objAntenatal.Nutrition = txtNutrition.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsNutrition = False
            objAntenatal.Nutrition = ""
        End If

        If chkDiet.Checked Then
            objAntenatal.IsDiet = True
            objAntenatal.Diet = txtDiet.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsDiet = False
            objAntenatal.Diet = ""
        End If

        If chkBreastCare.Checked Then
            objAntenatal.IsBreastCare = True
            objAntenatal.BreastCare = txtBreastCare.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsBreastCare = False
            objAntenatal.BreastCare = ""
        End If

        If chkFMCounts.Checked Then
            objAntenatal.IsFMCounts = True
            objAntenatal.FMCounts = txtFMcount.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsFMCounts = False
            objAntenatal.FMCounts = ""
        End If

        If chkPainRelief.Checked Then
            objAntenatal.IsPainrelief = True
            objAntenatal.Painrelief = txtPainRelief.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsPainrelief = False
            objAntenatal.Painrelief = ""
        End If

        If chkDeliveryType.Checked Then
            objAntenatal.IsDeliveryType = True
            objAntenatal.DeliveryType = txtDeliveryType.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsDeliveryType = False
            objAntenatal.DeliveryType = ""
        End If


        If chkLabourSupport.Checked Then
            objAntenatal.IslabourSupport = True
            objAntenatal.labourSupport = txtLabourSupport.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IslabourSupport = False
            objAntenatal.labourSupport = ""
        End If

        If chkEarlydischarge.Checked Then
            objAntenatal.IsEarlyDischarge = True
            objAntenatal.EarlyDischarge = txtEarlydischarge.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsEarlyDischarge = False
            objAntenatal.EarlyDischarge = ""
        End If

        If chkCircumcision.Checked Then
            objAntenatal.IsCircumcision = True
            objAntenatal.Circumcision = txtCircumcision.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsCircumcision = False
            objAntenatal.Circumcision = ""
        End If

        If chkRoomin.Checked Then
            objAntenatal.IsRoomIn = True
            objAntenatal.RoomIn = txtRoomin.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsRoomIn = False
            objAntenatal.RoomIn = ""
        End If

        ' chkOthers is the discussion-section item and writes DisccusionOthers. This is separate
        ' from HistoryOthers, which comes from txtOthers.
        If chkOthers.Checked Then
            objAntenatal.IsDisccusionOthers = True
            objAntenatal.DisccusionOthers = txtDiscussionOthers.Value.Trim().Replace("'", " ")
        Else
            objAntenatal.IsDisccusionOthers = False
            objAntenatal.DisccusionOthers = ""
        End If
        ' The returned DTO is a new object. btSave_Click assigns it over its own DTO, replacing
        ' the LMP and EDD parsed during validation with values parsed here from the same text.
        Return objAntenatal
    End Function
    ''' <summary>
    ''' This page method takes an LMP as dd/MM/yyyy text and returns the EDD from
    ''' AntenatalBLL.GetEDD in the same format. Being Shared, it cannot reach the page's controls,
    ''' and it builds its helpers fresh on each call. It returns Nothing when any exception is
    ''' logged.
    ''' </summary>
    <Web.Services.WebMethod()>
    Public Shared Function GetEstimatedDuedate(LMP As String) As String

        Dim objBLL As New Cylaza.Sysatro.CAS.Domain.AntenatalBLL
        Dim objGen As New GenFunction
        Dim dtLMP As DateTime
        Dim EDD As DateTime
        Try
            objGen.ConvertToDate(LMP, dtLMP, "dd/MM/yyyy")
            EDD = objBLL.GetEDD(dtLMP)
            ' Comparing a DateTime with Nothing tests for DateTime.MinValue. When that holds, the
            ' Return is skipped and the function falls through, yielding Nothing.
            If Not EDD = Nothing Then
                Dim EstimatedDueDate As String = objGen.GetDateString(EDD, "dd/MM/yyyy")
                Return EstimatedDueDate
            End If
        Catch ex As Exception
            ' The log layout matches the page's other handlers. The caller receives Nothing rather
            ' than an error.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Validates the LMP and EDD, then may stop to ask for confirmation when the visit date falls
    ''' on the wrong side of the EDD for the course status. Otherwise it builds both DTOs, saves and
    ''' reloads the form. Each early exit registers the date picker scripts again and returns
    ''' without saving.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Dim objAntenatal As New Cylaza.Sysatro.CAS.Core.AntenatalDTO
        Dim objAntenatalBLL As New Cylaza.Sysatro.CAS.Domain.AntenatalBLL
        Dim saved As Boolean, message As String
        Dim ObjOpConsult As New Cylaza.Sysatro.CAS.Core.OpConsultDto
        Dim objFunc As New GenFunction
        Dim objOpConsultBLL As New Cylaza.Sysatro.CAS.Domain.OpConsultBLL
        Dim visitDate As DateTime

        Try

            ' LMP is required: a blank or unparsable value shows a warning, focuses the box and
            ' ends the postback. The value parsed here is later discarded when FillDTO replaces
            ' the DTO.
            If txtLMP.Value <> "" Then
                If objFunc.ConvertToDate(txtLMP.Value, objAntenatal.LMP, "dd/MM/yyyy") = False Then
                    RunScript("ShowError('Warning','Select valid LMP');")
                    RunScript("Initialisedatepick();")
                    RunScript("setDatePicker();")
                    txtLMP.Focus()
                    Exit Sub
                End If
            Else
                RunScript("ShowError('Warning','LMP cannot be blank.');")
                RunScript("Initialisedatepick();")
                RunScript("setDatePicker();")
                txtLMP.Focus()
                Exit Sub
            End If

            ' EDD is required as well. Its parsed value is the one the course checks below compare
            ' with the visit date.
            If Not txtEstimated.Value = "" Then
                If objFunc.ConvertToDate(txtEstimated.Value, objAntenatal.EDD, "dd/MM/yyyy") = False Then
                    RunScript("ShowError('Warning','Select valid estimated due date');")
                    RunScript("Initialisedatepick();")
                    RunScript("setDatePicker();")
                    txtEstimated.Focus()
                    Exit Sub
                End If
            Else
                RunScript("ShowError('Warning','Estimated due date cannot be blank.');")
                RunScript("Initialisedatepick();")
                RunScript("setDatePicker();")
                txtEstimated.Focus()
                Exit Sub
            End If
            ' The consultation is fetched again on each save rather than kept from the load. Its
            ' doctor, visit, patient, user and visit date fields are then overwritten from the
            ' request and session.
            ObjOpConsult = objOpConsultBLL.GetOpConsultation(Request("VisitNo"), Request("pt_no"), Request("DoCode"), "N")

            ' VisitDate is read from the request with the same dd/MM/yyyy pattern. It is both
            ' compared with the EDD and saved on the consultation DTO.
            objFunc.ConvertToDate(Request("VisitDate"), visitDate, "dd/MM/yyyy")

            ' Two cases show a confirmation dialog instead of saving unless hidSaveflag is 'T':
            ' status 'N' with a non-zero start key and a visit before the EDD, or status 'C' with
            ' a visit after it. Example: status 'C', visit two weeks past the EDD, flag 'F' gives
            ' the CONTINUE dialog and no save; the same case with flag 'T' saves. A visit on the
            ' EDD itself prompts in neither case.
            If selCoursestatus.Value = "N" Then


                ' This case is reached when status is 'N' but hidStartOpnKey still holds a start
                ' key, meaning an earlier course exists for the patient.
                If Not hidStartOpnKey.Value = "0" Then
                    If visitDate < objAntenatal.EDD Then
                        If hidSaveflag.Value <> "T" Then
                            message = " Antenatal course has not been covered estimated due date. Do you want to create new course?"
                            ' The message is placed in #divconfirmation before ShowDialog runs. It
                            ' is inserted inside a single-quoted JavaScript string, so it must not
                            ' contain a single quote.
                            RunScript("$('#divconfirmation').text('" & message & "');")
                            RunScript("ShowDialog('NEW');")
                            RunScript("Initialisedatepick();")
                            RunScript("setDatePicker();")
                            ' The flag is reset to 'F' so the prompt returns on any later save
                            ' unless the flag is posted back as 'T'.
                            hidSaveflag.Value = "F"
                            Exit Sub
                        End If
                    End If
                End If
            ElseIf selCoursestatus.Value = "C" Then

                ' For a continuing course, the prompt fires only once the visit date is past the
                ' EDD. Visits on or before the EDD save directly.
                If visitDate > objAntenatal.EDD Then
                    If hidSaveflag.Value <> "T" Then
                        message = " Antenatal course has been covered estimated due date. Do you want to create this course as continous?"
                        RunScript("$('#divconfirmation').text('" & message & "');")
                        RunScript("ShowDialog('CONTINUE');")
                        RunScript("Initialisedatepick();")
                        RunScript("setDatePicker();")
                        hidSaveflag.Value = "F"
                        Exit Sub
                    End If

                End If
            End If


            ' FillDTO replaces objAntenatal entirely, so anything set on the DTO must come after
            ' this line. The fields below are the ones FillDTO does not set.
            objAntenatal = FillDTO()
            ObjOpConsult.DoctorCode = Request("DoCode")
            ObjOpConsult.VisitSlNo = Request("VisitNo")
            ObjOpConsult.PatientNo = Request("pt_no")
            ObjOpConsult.UserCode = Session("UserCode")
            ObjOpConsult.VisitDate = visitDate
            ' Gravida replaces single quotes with a space, while Para removes them. Both are saved
            ' even when empty.
            objAntenatal.Gravida = txtGravida.Value.Replace("'", " ")
            objAntenatal.Para = txtPara.Value.Replace("'", "")
            ' The four counts default to 0 when blank, matching the loader, which shows a stored 0
            ' as an empty box. Non-numeric text makes CInt throw, and the save reports failure.
            If Not txtlivebirth.Value = "" Then
                objAntenatal.TotallivBirth = CInt(txtlivebirth.Value)
            Else
                objAntenatal.TotallivBirth = 0
            End If

            If Not txtStillbirths.Value = "" Then
                objAntenatal.TotalStillbirths = CInt(txtStillbirths.Value)
            Else
                objAntenatal.TotalStillbirths = 0
            End If

            If Not txtEctopic.Value = "" Then
                objAntenatal.TotalEctopic = CInt(txtEctopic.Value)
            Else
                objAntenatal.TotalEctopic = 0
            End If

            If Not txttotabortions.Value = "" Then
                objAntenatal.TotalAbortions = CInt(txttotabortions.Value)
            Else
                objAntenatal.TotalAbortions = 0
            End If

            ' Only a continuing course carries the start key. Status 'C' with hidStartOpnKey '42'
            ' saves StartOpnKey 42, while status 'N' saves 0 whatever the hidden field holds. The
            ' string is converted implicitly, so a non-numeric value throws into the Catch.
            If selCoursestatus.Value = "C" Then
                objAntenatal.StartOpnKey = hidStartOpnKey.Value.Trim()
            Else
                objAntenatal.StartOpnKey = 0
            End If

            ' SaveAntenatalNotes receives both DTOs. On success the form is reloaded from the
            ' database, which sets selCoursestatus and hidStartOpnKey from whatever rows the
            ' reload now finds.
            saved = objAntenatalBLL.SaveAntenatalNotes(ObjOpConsult, objAntenatal)
            If saved Then
                RunScript("ShowError('Info','Data Saved Successfully');")
                LoadAntenatalNotes()
            Else
                RunScript("ShowError('Error','Failed to save!.');")
            End If

            RunScript("Initialisedatepick();")
            RunScript("setDatePicker();")
            Exit Sub
        Catch ex As Exception
            ' Conversion errors from FillDTO and the counts land here, as do failures inside the
            ' business layer. All give the same generic message, with details only in the log.
            objFunc.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to save!.');")
        End Try
    End Sub


End Class
