Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Antenatal notes, one row a consultation in antenatal_notes. A course of notes (one pregnancy)
    ''' runs from the consultation named in ANN_STARTOPNKEY.
    ''' </summary>
    Public Class AntenatalBLL
        ''' <summary>The page puts these straight into text boxes, so they come back as dd/MM/yyyy text.</summary>
        Private Shared ReadOnly TextDateColumns As String() = {"US_DATE", "AND_PHYEXAMDATE", "AND_PELVICASESDATE"}

        ''' <summary>
        ''' With opnKey above 0, that consultation's notes; with 0, the notes of the patient's latest
        ''' visit, which is the current pregnancy. The page always passes "", Nothing and Nothing for
        ''' the last three; they select nothing.
        ''' </summary>
        Public Function LoadAntenatalNotes(ByVal opnKey As Integer, ByVal patientNo As String, ByVal filter As String, ByVal fromDate As Object, ByVal toDate As Object) As DataTable
            ' The select list reuses the keys that NoteColumns writes, plus ANN_STARTOPNKEY, so a
            ' column added there is read back as well; the new DTO is built only for its keys.
            ' Columns in TextDateColumns come back as PostgreSQL to_char text under their own
            ' names: for example, US_DATE becomes "to_char(n.US_DATE, 'DD/MM/YYYY') AS US_DATE".
            ' Every other column comes back as stored.
            Dim columns As String = String.Join(", ", NoteColumns(New Core.AntenatalDTO).Keys.Concat({"ANN_STARTOPNKEY"}).Select(
                Function(c) If(TextDateColumns.Contains(c), "to_char(n." & c & ", 'DD/MM/YYYY') AS " & c, "n." & c)))
            ' Each branch sets the query and the single value that NewCommand binds to @p0.
            Dim sql As String
            Dim key As Object
            If opnKey > 0 Then
                ' ON CONFLICT (opn_key) in SaveAntenatalNotes needs opn_key to be unique, so this
                ' returns at most one row.
                sql = "SELECT " & columns & " FROM antenatal_notes n WHERE n.opn_key = @p0"
                key = opnKey
            Else
                ' The inner join counts only consultations that have notes. The order puts the
                ' newest visit_date first, sends undated visits last and breaks ties by the higher
                ' key. For example, keys 5 (01/09/2026) and 7 (15/12/2026) give key 7's row. A
                ' negative opnKey also takes this branch.
                sql = "SELECT " & columns & " FROM antenatal_notes n JOIN op_consult c ON c.opn_key = n.opn_key WHERE c.patient_no = @p0 ORDER BY c.visit_date DESC NULLS LAST, c.opn_key DESC LIMIT 1"
                key = patientNo
            End If
            ' When nothing matches, the caller gets a table with no rows.
            Dim table As New DataTable
            ' Load reads every row before End Using disposes the reader and the connection, so the
            ' table outlives both.
            Using connection = OpenConnection(), reader = NewCommand(sql, connection, key).ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Function

        ''' <summary>The estimated due date: 280 days after the LMP; Nothing for no LMP.</summary>
        Public Function GetEDD(ByVal lmp As Date) As Date
            ' Nothing for a Date is Date.MinValue, so an unset LMP gives an unset EDD, which
            ' DateOrNull later stores as NULL.
            If lmp = Nothing Then Return Nothing
            ' 280 days is 40 weeks. For example, 01/06/2026 gives 08/03/2027, the pair the tests
            ' use.
            Return lmp.AddDays(280)
        End Function

        ''' <summary>
        ''' Stores the notes for the consultation, creating the consultation first when it has no
        ''' OpnKey yet. A StartOpnKey of 0 starts a new course at this consultation. True when stored.
        ''' </summary>
        Public Function SaveAntenatalNotes(ByVal opConsult As Core.OpConsultDto, ByVal antenatal As Core.AntenatalDTO) As Boolean
            ' Any exception, from opening the connection to either statement, is logged and turned
            ' into False. The transaction is then disposed without Commit.
            Try
                Using connection = OpenConnection(), transaction = connection.BeginTransaction()
                    Dim opnKey As Integer = opConsult.OpnKey
                    ' An OpnKey of 0 means GetOpConsultation found no consultation. RETURNING
                    ' hands the new generated key back through ExecuteScalar, and an unset
                    ' VisitDate goes in as NULL.
                    If opnKey = 0 Then
                        opnKey = NewCommand("INSERT INTO op_consult (visit_sl_no, patient_no, doctor_code, user_code, visit_date) VALUES (@p0, @p1, @p2, @p3, @p4) RETURNING opn_key", connection,
                                            opConsult.VisitSlNo, opConsult.PatientNo, opConsult.DoctorCode, opConsult.UserCode, DateOrNull(opConsult.VisitDate)).ExecuteScalar()
                    End If
                    ' Keys and Values of one dictionary enumerate in matching order, so each
                    ' column name lines up with its parameter.
                    Dim fields As Dictionary(Of String, Object) = NoteColumns(antenatal)
                    ' A new course starts at this consultation. For example, the first save that
                    ' creates key 12 stores 12, and later visits that pass 12 keep it.
                    fields("ANN_STARTOPNKEY") = If(antenatal.StartOpnKey = 0, opnKey, antenatal.StartOpnKey)
                    ' opn_key takes @p0, so each note column's parameter number is its index in
                    ' fields plus one.
                    Dim values As New List(Of Object) From {opnKey}
                    values.AddRange(fields.Values)
                    ' With only GRAVIDA and PARA this would read "INSERT INTO antenatal_notes
                    ' (opn_key, GRAVIDA, PARA) VALUES (@p0, @p1, @p2) ON CONFLICT (opn_key) DO
                    ' UPDATE SET GRAVIDA = EXCLUDED.GRAVIDA, PARA = EXCLUDED.PARA". Saving the
                    ' same consultation again overwrites every note column, including
                    ' ANN_STARTOPNKEY.
                    Dim sql As String = "INSERT INTO antenatal_notes (opn_key, " & String.Join(", ", fields.Keys) & ") VALUES (" &
                        String.Join(", ", values.Select(Function(v, i) "@p" & i)) & ") ON CONFLICT (opn_key) DO UPDATE SET " &
                        String.Join(", ", fields.Keys.Select(Function(c) c & " = EXCLUDED." & c))
                    ' NewCommand turns Nothing values into DBNull, so empty strings and unset
                    ' numbers behave as it maps them.
                    NewCommand(sql, connection, values.ToArray()).ExecuteNonQuery()
                    ' Commit comes only after both the consultation and its notes are written, so
                    ' neither is kept alone.
                    transaction.Commit()
                End Using
                Return True
            Catch ex As Exception
                ' Callers learn only that the save failed; the message and stack go to the log
                ' file.
                Dim objGen As New GenFunction
                objGen.AddToLogFile("Method : SaveAntenatalNotes , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Every tick-box flag in NoteColumns is stored as "Y" or "N" through this.
        ''' </summary>
        Private Shared Function YN(ByVal value As Boolean) As String
            Return If(value, "Y", "N")
        End Function

        ''' <summary>Each column of antenatal_notes but the keys, with the DTO's value for it.</summary>
        Private Shared Function NoteColumns(ByVal n As Core.AntenatalDTO) As Dictionary(Of String, Object)
            ' The keys are column names pasted into SQL text by both the load and the save, while
            ' the values are always bound as parameters. Dates pass through DateOrNull, and
            ' opn_key and ANN_STARTOPNKEY are left for the callers to add.
            Return New Dictionary(Of String, Object) From {
                {"GRAVIDA", n.Gravida}, {"PARA", n.Para}, {"TOT_LIVE_BIRTH", n.TotallivBirth},
                {"TOT_ABORTION", n.TotalAbortions}, {"TOT_ECTOPIC", n.TotalEctopic},
                {"TOT_STILLBIRTH", n.TotalStillbirths}, {"ANN_MENARCH", n.Menarcheyear}, {"LMP_CYCLE", n.PrevCycles},
                {"ANN_MARITAL", n.MaritalYear}, {"LMP", DateOrNull(n.LMP)}, {"EDD", DateOrNull(n.EDD)},
                {"LMP_CONFIDENT", YN(n.LMPconfident)}, {"US", DateOrNull(n.UltraSound)},
                {"EDD_REVISED", DateOrNull(n.RevisedEDD)}, {"TOT_NEONATAL_DEATH", n.TotalNeonatalDeath},
                {"TOT_PREGNANCY", n.TotalPregnancy}, {"HEAVY_BIRTH_WEIGHT", n.HeavyBirthWt},
                {"LOW_BIRTH_WEIGHT", n.LowBirthWt}, {"ANC_AANEMIA", n.Aanemia}, {"ANC_UTI", n.UTI},
                {"ANC_TORCHINFEC", n.TorchInfections}, {"ANC_OTHERS", n.HistoryOthers},
                {"MICTURITION", n.Micturition}, {"BOWELS", n.Bowels}, {"DYMENO", n.Dymenorr}, {"FLOW", n.Flow},
                {"IMB", n.IMB}, {"PCB", n.PCB}, {"PMB", n.PMB}, {"AND_PHYEXAMDATE", DateOrNull(n.PhyExamdate)},
                {"PE_HEAD", YN(n.IsHeadNeck)}, {"PE_HEAD_REM", n.headNeckThyroid},
                {"PE_ENT", YN(n.IsENT)}, {"PE_ENT_REM", n.ENT},
                {"PE_TEETH", YN(n.IsTeeth)}, {"PE_TEETH_REM", n.Teeth},
                {"PE_BREAST", YN(n.IsBreast)}, {"PE_BREAST_REM", n.BreastOrNipple},
                {"PE_RESP", YN(n.IsRespiratory)}, {"PE_RESP_REM", n.Respiratory},
                {"PE_ABDOMEN", YN(n.IsAbdomen)}, {"PE_ABDOMEN_REM", n.Abdomen},
                {"PE_CYTOLOGY", YN(n.IsCytology)}, {"PE_CYTOLOGY_REM", n.Cytology},
                {"PE_NEURO", YN(n.IsNueorological)}, {"PE_NEURO_REM", n.Nueorological},
                {"PE_HEART", YN(n.IsHeartVascular)}, {"PE_HEART_REM", n.HeartVascular},
                {"PE_PELVIS", YN(n.IsVulva)}, {"PE_PELVIS_REM", n.Vulva},
                {"PE_VAGINA", YN(n.Isvagina)}, {"PE_VAGINA_REM", n.vagina},
                {"PE_FORNICES", YN(n.IsFornices)}, {"PE_FORNICES_REM", n.Fornices},
                {"PE_UTERUS", YN(n.IsUterus)}, {"PE_UTERUS_REM", n.Uterus},
                {"PE_CERVIX", YN(n.IsCervix)}, {"PE_CERVIX_REM", n.Cervix},
                {"PE_ADNEXA", YN(n.IsAdnexa)}, {"PE_ADNEXA_REM", n.Adnexa},
                {"US_DATE", DateOrNull(n.UltraSounddate)}, {"US_GESTAGE", n.USgestAge},
                {"US_AGEDURATION", n.USAgeDurationUnit}, {"US_GESTAGEDAYS", n.USGestAgedays},
                {"US_AMNOFLUID", n.USAmnofluid}, {"US_PRESENTATION", n.USPresentations},
                {"ANC_MATURITY", n.USmaturity}, {"US_PLASANTA", n.USPlacenta}, {"US_BPD", n.USBPD},
                {"US_FL", n.USFL}, {"US_AC", n.USAC}, {"US_EFW", n.USEFW}, {"US_CRL", n.USCRL}, {"US_PL", n.USPL},
                {"US_GS", n.USGS}, {"US_YS", n.USYS}, {"US_NT", n.USNT}, {"US_HC", n.USHC}, {"US_AFI", n.USAFI},
                {"US_FH", n.USFH}, {"ANC_DOPPLER", n.USDOPPLER}, {"ANC_RATIO", n.USRATIO},
                {"ANC_ECTOPIC", n.USECTOPIC}, {"US_COMMENTS", n.USComments}, {"US_GENDER", n.USGenderDesc},
                {"DA_ASSESS", n.DeliveryAssesss}, {"AND_PELVICASESDATE", DateOrNull(n.PelvicAssessdate)},
                {"DA_ANTENOTES", n.AntenatalNotes}, {"DA_GENETIC", n.GeneticCounselling},
                {"DT_SMOKE", YN(n.IsSmoking)}, {"DT_SMOKEREM", n.Smoking},
                {"DT_ALCOHOL", YN(n.IsAlcohol)}, {"DT_ALCOHOLREM", n.Alcohol},
                {"DT_DRUG", YN(n.IsDrugUse)}, {"DT_DRUGREM", n.DrugUse},
                {"DT_WORKPLAN", YN(n.IsWorkPlan)}, {"DT_WORKPLANREM", n.WorkPlan},
                {"DT_EXERCISE", YN(n.IsExcercise)}, {"DT_EXERCISEREM", n.Excercise},
                {"DT_COITUS", YN(n.IsCoitus)}, {"DT_COITUSREM", n.Coitus},
                {"DT_REST", YN(n.IsRest)}, {"DT_RESTREM", n.Rest},
                {"DT_TRAVEL", YN(n.IsTravel)}, {"DT_TRAVELREM", n.Travel},
                {"DT_PREMATURE", YN(n.IsPremature)}, {"DT_PREMATUREREM", n.Premature},
                {"DT_PREGNANCY", YN(n.IsPregComplication)}, {"DT_PREGNANCYREM", n.PregComplication},
                {"DT_PRENATAL", YN(n.IsPrenatalcourse)}, {"DT_PRENATALREM", n.Prenatalcourse},
                {"DT_DENTAL", YN(n.IsDentalCare)}, {"DT_DENTALREM", n.DentalCare},
                {"ANC_RSKJVD", YN(n.IsRiskIVD)}, {"ANC_RSKJVDREM", n.RiskIVD},
                {"DT_BREASTFEED", YN(n.IsBreastfeeding)}, {"DT_BREASTFEEDREM", n.Breastfeeding},
                {"DT_NUTRITION", YN(n.IsNutrition)}, {"DT_NUTRITIONREM", n.Nutrition},
                {"DT_DIET", YN(n.IsDiet)}, {"DT_DIETREM", n.Diet},
                {"DT_BREASTCARE", YN(n.IsBreastCare)}, {"DT_BREASTCAREREM", n.BreastCare},
                {"DT_FMCOUNTS", YN(n.IsFMCounts)}, {"DT_FMCOUNTSREM", n.FMCounts},
                {"DT_PAINRELIEF", YN(n.IsPainrelief)}, {"DT_PAINRELIEFREM", n.Painrelief},
                {"DT_DELIVERYTYPE", YN(n.IsDeliveryType)}, {"DT_DELIVERYTYPEREM", n.DeliveryType},
                {"DT_LABOURSUPP", YN(n.IslabourSupport)}, {"DT_LABOURSUPPREM", n.labourSupport},
                {"DT_EARLYDISCHARGE", YN(n.IsEarlyDischarge)}, {"DT_EARLYDISCHARGEREM", n.EarlyDischarge},
                {"DT_CIRCUM", YN(n.IsCircumcision)}, {"DT_CIRCUMREM", n.Circumcision},
                {"DT_ROOM", YN(n.IsRoomIn)}, {"DT_ROOMREM", n.RoomIn},
                {"ANC_DTOTHER", YN(n.IsDisccusionOthers)}, {"ANC_DTOTHERSREM", n.DisccusionOthers}
            }
        End Function
    End Class
End Namespace
