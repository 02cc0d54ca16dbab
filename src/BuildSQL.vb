Imports System.Text

''' <summary>
''' Turns the selections on the query form into two strings: a chain of SQL conditions and a label
''' used in the names of the returned Excel files. BuildQuery is the entry point. It adds the period
''' prefix and the custom text condition, then passes both StringBuilders to the General, Vendor and
''' Model builders in that order, each appending its own fragments. Once every fragment is in,
''' BuildQuery encodes the SQL for a URL and cleans the label of path characters. The encoding runs
''' over the whole text, so the builders must finish first. All input is read directly from the
''' FrmQuery controls, and both results are returned through the ByRef parameters.
''' </summary>
Module BuildSQL
    ''' <summary>
    ''' Builds query statement by checking each combo box to see if it has an entry selected. If it does,
    ''' then it is appended to both the SQL query and the QueryEng which acts as part of the title of the returned excel files.
    ''' </summary>
    ''' <param name="cSQL">String: builds SQL query statement.</param>
    ''' <param name="cQueryEng">String: builds Query Eng which acts as the file name for returned query excel files.</param>
    Sub BuildQuery(ByRef cSQL As String, ByRef cQueryEng As String)
        ' Collects the conditions. Each fragment starts with " AND ", so cSQL ends up as a series
        ' of conjuncts with a leading AND and no WHERE of its own. After the builders run, "%" is
        ' encoded first so that the %25, %26 and %20 added later are not encoded again.
        ' Apostrophes are escaped before double quotes become apostrophes, so the new delimiters
        ' stay unescaped. For example, Region="Lake's Edge" comes out as
        ' %20AND%20Region='Lake\'s%20Edge'.
        Dim SQLBuilder As New StringBuilder
        ' Collects the file-name label, one "_Key=Value" piece per selection, in the order the
        ' controls are visited.
        Dim QueryEngBuilder As New StringBuilder

        'Tabs in Upper Right Corner...

        'Period
        If FrmQuery.InputPeriod.Text = "MTD" Then
            ' This prefix goes in ahead of any other piece. It is added whether or not the custom
            ' box or any combo contributes anything.
            QueryEngBuilder.Append("MTD_")
        End If

        ' The free-text box is pasted into the SQL as written. The label is built separately, by
        ' splitting the text at its comparison operator.
        With FrmQuery.txtCustom
            ' A disabled box is ignored even if it still holds text, and so is an empty box.
            If .Enabled = True And .Text <> "" Then
                SQLBuilder.Append(" AND " & .Text)

                ' The operator is picked by checking one symbol after another. The first match
                ' wins, so the checks must run from longest to shortest.
                Dim SearchString As String = .Text
                Dim MathSymbol As String

                ' "<>" is checked first because it contains both "<" and ">". Checked later, it
                ' would be read as a plain "<".
                If SearchString.Contains("<>") Then 'Check for <>
                    MathSymbol = "<>"
                Else
                    ' Upper-casing the text lets "like", "Like" and "LIKE" all match. The
                    ' surrounding spaces keep it from matching inside a field name.
                    If SearchString.ToUpper.Contains(" LIKE ") Then 'Check for LIKE
                        MathSymbol = " LIKE "
                    Else
                        ' The two-character forms are checked before the single "<" and ">".
                        ' Otherwise "Age>=65" would split at ">" and leave "=65" as the value.
                        If SearchString.Contains(">=") Then 'Check for >=
                            MathSymbol = ">="
                        Else
                            If SearchString.Contains("<=") Then 'Check for <=
                                MathSymbol = "<="
                            Else
                                ' Reached only when the text has no "<>", LIKE, ">=" or "<=".
                                If SearchString.Contains("<") Then 'Next Check for just less than
                                    MathSymbol = "<"
                                Else
                                    If SearchString.Contains(">") Then 'Next Check for just greater than
                                        MathSymbol = ">"
                                    Else
                                        ' The fallback when no other operator was found. It is
                                        ' used even if the text contains no "=" at all.
                                        MathSymbol = "="
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' The split ignores case, so a lowercase " like " found by the check above also
                ' splits here. For example, "Age>=65" gives {"Age", "65"}.
                Dim SplitString As String() = Split(.Text, MathSymbol, , CompareMethod.Text)
                ' Text with more than one operator, such as "A=1 AND B=2", splits into more than
                ' two parts. This line keeps only the first two, and the rest is dropped from the
                ' label.
                ReDim Preserve SplitString(1) 'Without an operator the second part is empty.

                'Custom Search Term Language
                'Replace "<>" with " Not Equal "
                QueryEngBuilder.Append("_=" & SplitString(0) & MathSymbol & SplitString(1) & "_")
                ' These replacements run over the whole label, not just the custom piece. The
                ' two-character forms go first so that their "<" and ">" are not replaced on their
                ' own. For example, "_=Age>=65_" becomes "_=Age Greater and = 65_".
                QueryEngBuilder = QueryEngBuilder.Replace("<>", " Not Equal ")
                QueryEngBuilder = QueryEngBuilder.Replace(">=", " Greater and = ")
                QueryEngBuilder = QueryEngBuilder.Replace("<=", " Lesser and = ")
                QueryEngBuilder = QueryEngBuilder.Replace("<", " Lesser ")
                QueryEngBuilder = QueryEngBuilder.Replace(">", " Greater ")

            End If
        End With

        'Section one
        BuildGeneralOptions(SQLBuilder, QueryEngBuilder)

        'Section two
        BuildVendorOptions(SQLBuilder, QueryEngBuilder)

        'Section three
        BuildModelOptions(SQLBuilder, QueryEngBuilder)

        'Transfer to string, then clean up special characters
        cSQL = SQLBuilder.ToString
        ' This snapshot is the final label only when the builder is empty, in which case cQueryEng
        ' stays "". Otherwise it is replaced just below.
        cQueryEng = QueryEngBuilder.ToString

        'Clean up SQL
        'Convert special character "%" into ANSI URL encode "%25" to get proper access query
        cSQL = cSQL.Replace("%", "%25")

        'Convert " ' " into " \'" to account for 'd in names and the like
        cSQL = cSQL.Replace("'", "\'")

        'Convert quotes into apostrophes
        cSQL = cSQL.Replace("""", "'")

        'Convert & into special characters
        cSQL = cSQL.Replace("&", "%26")

        'Convert white space into special URL characters
        cSQL = cSQL.Replace(" ", "%20")

        ' An empty label gets no trimming and no trailing underscore, so no selections means an
        ' empty file label.
        If QueryEngBuilder.Length <> 0 Then
            ' Drops the first character and adds a trailing underscore. For example,
            ' "_Region=West_State=CA" becomes "Region=West_State=CA_".
            QueryEngBuilder = QueryEngBuilder.Remove(0, 1)
            QueryEngBuilder = QueryEngBuilder.Append("_")
            cQueryEng = QueryEngBuilder.ToString
        End If

        ' Spaces and slashes become underscores because "\" and "/" cannot appear in a Windows
        ' file name. For example, "_Owner=Hospital/Mgd" ends up as "Owner=Hospital_Mgd". Only the
        ' label is cleaned here; cSQL keeps its own encoding.
        cQueryEng = cQueryEng.Replace("%20", "_")
        cQueryEng = cQueryEng.Replace(" ", "_")
        cQueryEng = cQueryEng.Replace("\", "_")
        cQueryEng = cQueryEng.Replace("/", "_")

    End Sub

    ''' <summary>
    ''' Takes information from the General tab combo boxes and builds strings for SQL and QueryEng.
    ''' </summary>
    ''' <param name="SQLBuilder">StringBuilder: Builds current SQL query via reference from BuildQuery sub.</param>
    ''' <param name="QueryEngBuilder">StringBuilder: Builds current QueryEng via reference from BuildQuery sub.</param>
    Private Sub BuildGeneralOptions(ByRef SQLBuilder As StringBuilder, ByRef QueryEngBuilder As StringBuilder)
        ' Controls lists only the direct children of the tab page, so a combo placed inside a
        ' group box on this tab is not visited.
        With FrmQuery.tabGeneral
            ' Combos are visited in the order of the tab's Controls collection, and that order
            ' decides the order of fragments in both strings.
            For Each cCombo As ComboBox In .Controls.OfType(Of ComboBox)()
                Dim cComboSelection As String = cCombo.Text
                ' An empty combo adds nothing to either string.
                If Not String.IsNullOrEmpty(cComboSelection) Then
                    ' Each combo is matched by its Name. A combo whose name is not listed adds
                    ' nothing even when it has a selection.
                    Select Case cCombo.Name
                        Case "cboRegion"
                            ' Chr(34) is a double quote. BuildQuery later turns it into an
                            ' apostrophe and escapes any apostrophe inside the value.
                            SQLBuilder.Append(" AND Region=" & Chr(34) & cComboSelection & Chr(34))
                            QueryEngBuilder.Append("_Region=" & cComboSelection)

                        Case "cboADCRange"
                            'ADC - Special case for Over 300
                            If cComboSelection = "Over 300" Then
                                ' "Over 300" is the one ADC choice that is not matched exactly. It
                                ' becomes a pattern matching any ADCGroup that starts with "O",
                                ' and the "%" is later encoded as %25.
                                SQLBuilder.Append(" AND ADCGroup LIKE " & Chr(34) & "O%" & Chr(34))
                            Else
                                SQLBuilder.Append(" AND ADCGroup=" & Chr(34) & cComboSelection & Chr(34))
                            End If
                            QueryEngBuilder.Append("_ADC=" & cComboSelection)

                        Case "cboState"
                            SQLBuilder.Append(" AND State=" & Chr(34) & cComboSelection & Chr(34))
                            QueryEngBuilder.Append("_State=" & cComboSelection)

                        Case "cboAreaType"
                            SQLBuilder.Append(" AND PrimaryArea=" & Chr(34) & cComboSelection & Chr(34))
                            QueryEngBuilder.Append("_ServArea=" & cComboSelection)

                        Case "cboFiscalInterm"
                            SQLBuilder.Append(" AND FiscalIntermediary=" & Chr(34) & cComboSelection & Chr(34))
                            QueryEngBuilder.Append("_FI=" & cComboSelection)

                        ' Yes and No test the InpatientUnit flag as bare literals. The four ranges
                        ' map to codes 1 to 4 in order, so "26-50" becomes IPGIPPercent=2. Any
                        ' other text adds no SQL but still adds its label piece.
                        Case "cboInpatient"
                            Select Case cComboSelection
                                Case "Yes"
                                    SQLBuilder.Append(" AND InpatientUnit=Yes")
                                Case "No"
                                    SQLBuilder.Append(" AND InpatientUnit=No")
                                Case "0-25"
                                    SQLBuilder.Append(" AND IPGIPPercent=1")
                                Case "26-50"
                                    SQLBuilder.Append(" AND IPGIPPercent=2")
                                Case "51-75"
                                    SQLBuilder.Append(" AND IPGIPPercent=3")
                                Case "76-100"
                                    SQLBuilder.Append(" AND IPGIPPercent=4")
                            End Select
                            QueryEngBuilder.Append("_IPU=" & cComboSelection)


                        ' "No" needs both service flags to be No. Any unlisted text adds only the
                        ' label piece.
                        Case "cboServiceLine"
                            Select Case cComboSelection
                                Case "Home Health"
                                    SQLBuilder.Append(" AND UsingHomeHealth=Yes")
                                Case "Palliative Care"
                                    SQLBuilder.Append(" AND UsingPalCare=Yes")
                                Case "No"
                                    SQLBuilder.Append(" AND UsingHomeHealth=No AND UsingPalCare=No")
                            End Select
                            QueryEngBuilder.Append("_ServLine=" & cComboSelection)

                        ' Each long label is mapped to a shorter stored value, and the same short
                        ' form is used in the file label. A selection that matches none of these
                        ' cases adds nothing to either string.
                        Case "cboOwner"
                            Select Case cComboSelection
                                Case "Academic Affiliation"
                                    SQLBuilder.Append(" AND Ownership=""Academic""")
                                    QueryEngBuilder.Append("_Owner=Academic")

                                Case "Component of Home Health Entity"
                                    SQLBuilder.Append(" AND Ownership=""Component of HH""")
                                    QueryEngBuilder.Append("_Owner=Component of HH")

                                Case "Free-Standing/Community Owned"
                                    SQLBuilder.Append(" AND Ownership=""Free-Standing""")
                                    QueryEngBuilder.Append("_Owner=Free-Standing")

                                Case "Government"
                                    SQLBuilder.Append(" AND Ownership=""Government""")
                                    QueryEngBuilder.Append("_Owner=Government")

                                Case "Hospital or Health System Owned/Hospice operates as free-standing"
                                    ' The "/" in this label becomes "_" when BuildQuery cleans the
                                    ' file label.
                                    SQLBuilder.Append(" AND Ownership=""Hospital/Hosp Run""")
                                    QueryEngBuilder.Append("_Owner=Hospital/Hosp Run")

                                Case "Hospital or Health System Owned/Managed by System"
                                    SQLBuilder.Append(" AND Ownership=""Hospital/Mgd""")
                                    QueryEngBuilder.Append("_Owner=Hospital/Mgd")

                                Case "Investor-Owned"
                                    SQLBuilder.Append(" AND Ownership=""Investor-Owned""")
                                    QueryEngBuilder.Append("_Owner=Investor-Owned")

                                Case "Other"
                                    SQLBuilder.Append(" AND Ownership=""Other""")
                                    QueryEngBuilder.Append("_Owner=Other")

                                Case "Other Healthcare System"
                                    SQLBuilder.Append(" AND Ownership=""Other Healthcare Sys""")
                                    QueryEngBuilder.Append("_Owner=Other HealthCare Sys")

                            End Select

                        Case "cboProfitStatus"
                            ' Only the first character of the selection is used, as a prefix
                            ' pattern. A selection such as "Nonprofit" becomes ProfitStatus LIKE
                            ' "N%".
                            SQLBuilder.Append(" AND ProfitStatus LIKE " & Chr(34) & Microsoft.VisualBasic.Left(cComboSelection, 1) & "%" & Chr(34))
                            QueryEngBuilder.Append("_Tax=" & cComboSelection)

                        Case "cboCertOfNeed"
                            ' Three double quotes inside a literal produce one quote character,
                            ' the same as Chr(34) above.
                            SQLBuilder.Append(" AND CertOfNeed=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_CON=" & cComboSelection)

                        Case "cboAccred"
                            ' The four labels map to codes 2 to 5 in the order listed. Any other
                            ' text adds only the label piece.
                            Select Case cComboSelection
                                Case "None"
                                    SQLBuilder.Append(" AND Accredited=2")
                                Case "ACHC"
                                    SQLBuilder.Append(" AND Accredited=3")
                                Case "CHAP"
                                    SQLBuilder.Append(" AND Accredited=4")
                                Case "JCAHO"
                                    SQLBuilder.Append(" AND Accredited=5")
                            End Select
                            QueryEngBuilder.Append("_Accred=" & cComboSelection)

                    End Select
                End If
            Next
        End With

        'Special Group Box
        If Not String.IsNullOrEmpty(FrmQuery.txtcSpecialGroup.Text) Then
            ' This value comes from a text box rather than a combo. It is still skipped when
            ' empty.
            Dim cComboSelection As String = FrmQuery.txtcSpecialGroup.Text
            ' The commas on both sides make it match a whole entry in a comma-separated list. Text
            ' "7" matches ",3,7,9," but not ",17,". The stored list therefore needs a comma before
            ' its first entry and after its last.
            SQLBuilder.Append(" AND SpecialGroup LIKE ""%," & cComboSelection & ",%""")
            QueryEngBuilder.Append("_SGroup=" & cComboSelection)
        End If
    End Sub

    ''' <summary>
    ''' Takes information from the Vendor tab combo boxes and builds strings for SQL and QueryEng.
    ''' </summary>
    ''' <param name="SQLBuilder">StringBuilder: Builds current SQL query via reference from BuildQuery sub.</param>
    ''' <param name="QueryEngBuilder">StringBuilder: Builds current QueryEng via reference from BuildQuery sub.</param>
    Private Sub BuildVendorOptions(ByRef SQLBuilder As StringBuilder, ByRef QueryEngBuilder As StringBuilder)
        ' Every vendor combo follows the same pattern: an exact match of the selection against one
        ' vendor column, plus a label piece. Only direct children of this tab are visited, in
        ' collection order.
        With FrmQuery.tabVendor
            For Each cCombo As ComboBox In .Controls.OfType(Of ComboBox)()
                Dim cComboSelection As String = cCombo.Text
                If Not String.IsNullOrEmpty(cComboSelection) Then
                    ' No selection is translated here. The visible text is compared with the
                    ' column as is, so it must match the stored value exactly.
                    Select Case cCombo.Name
                        Case "cboAccounting"
                            ' Any quote or apostrophe in a vendor name is rewritten by
                            ' BuildQuery's encoding, not here.
                            SQLBuilder.Append(" AND AccountingSysVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Acct=" & cComboSelection)

                        Case "cboBillingConsulting"
                            SQLBuilder.Append(" AND BillingServiceVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_BillingConsulting=" & cComboSelection)

                        Case "cboBusinessConsultant"
                            SQLBuilder.Append(" AND BusinessConsultantVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_BusinessConsulting=" & cComboSelection)

                        Case "cboBusinessInsurance"
                            SQLBuilder.Append(" AND BusinessInsVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_BusinessIns=" & cComboSelection)

                        Case "cboClinicalDocument"
                            SQLBuilder.Append(" AND ClinicalDocVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_ClinicalDoc=" & cComboSelection)

                        Case "cboDME"
                            SQLBuilder.Append(" AND DMEVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_DME=" & cComboSelection)

                        Case "cboDonor"
                            SQLBuilder.Append(" AND DonorSysVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Donor=" & cComboSelection)

                        Case "cboHealthInsurance"
                            SQLBuilder.Append(" AND HealthInsVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_HealthIns=" & cComboSelection)

                        Case "cboHiringSystem"
                            SQLBuilder.Append(" AND HiringEvalVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_HiringEval=" & cComboSelection)

                        Case "cboLandlinePhone"
                            SQLBuilder.Append(" AND LandlinePhoneVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Landline=" & cComboSelection)

                        Case "cboSupplies"
                            SQLBuilder.Append(" AND MedSuppliesVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Supply=" & cComboSelection)

                        Case "cboMobilePhone"
                            SQLBuilder.Append(" AND MobilePhoneVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_MobilePhone=" & cComboSelection)

                        Case "cboPatient"
                            SQLBuilder.Append(" AND PatientMgmtSysVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Patient=" & cComboSelection)

                        Case "cboPayroll"
                            ' The label key here is the full word "PayrollVendor", while most
                            ' other pieces use a short key.
                            SQLBuilder.Append(" AND PayrollVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_PayrollVendor=" & cComboSelection)

                        Case "cboPharmacy"
                            SQLBuilder.Append(" AND PharmacyVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Pharm=" & cComboSelection)

                        Case "cboRetirementInsurance"
                            SQLBuilder.Append(" AND RetirementInsuranceVendor=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_RetirementIns=" & cComboSelection)

                    End Select
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Takes information from the Model tab combo boxes and builds strings for SQL and QueryEng.
    ''' </summary>
    ''' <param name="SQLBuilder">StringBuilder: Builds current SQL query via reference from BuildQuery sub.</param>
    ''' <param name="QueryEngBuilder">StringBuilder: Builds current QueryEng via reference from BuildQuery sub.</param>
    Private Sub BuildModelOptions(ByRef SQLBuilder As StringBuilder, ByRef QueryEngBuilder As StringBuilder)
        ' This tab mixes the three styles used above: descriptive labels mapped to short stored
        ' values, Yes/No/other text tests, and labels mapped to numeric codes.
        With FrmQuery.tabModel
            For Each cCombo As ComboBox In .Controls.OfType(Of ComboBox)()
                Dim cComboSelection As String = cCombo.Text
                If Not String.IsNullOrEmpty(cComboSelection) Then
                    Select Case cCombo.Name
                        Case "cboOpenAccess"
                            ' Only the short form of the choice reaches the SQL and the label. The
                            ' "&" in the Moderate label therefore never reaches the "&" encoding.
                            Select Case cComboSelection
                                Case "Aggressive - Pays for chemo radiation dialysis transfusions etc."
                                    SQLBuilder.Append(" AND OpenAccess=""Aggressive""")
                                    QueryEngBuilder.Append("_Access=Aggressive")
                                Case "Moderate - Pays for chemo & radiation"
                                    SQLBuilder.Append(" AND OpenAccess=""Moderate""")
                                    QueryEngBuilder.Append("_Access=Moderate")
                                Case "Not Open Access"
                                    SQLBuilder.Append(" AND OpenAccess=""Not Open Access""")
                                    QueryEngBuilder.Append("_Access=Not Open Access")
                            End Select

                        Case "cboOnCall"
                            ' The SQL uses short stored values, but the label uses the full
                            ' selection text. An unlisted choice adds only the label piece.
                            Select Case cComboSelection
                                Case "Dedicated Only"
                                    SQLBuilder.Append(" AND OnCallPractice=""Dedicated Only""")
                                Case "Regular Staff Only"
                                    SQLBuilder.Append(" AND OnCallPractice=""Regular Only""")
                                Case "Outsource to Contracted entity"
                                    SQLBuilder.Append(" AND OnCallPractice=""Contracted""")
                                Case "Mix"
                                    SQLBuilder.Append(" AND OnCallPractice=""Mix""")
                                Case "Other"
                                    SQLBuilder.Append(" AND OnCallPractice=""Other""")
                            End Select

                            QueryEngBuilder.Append("_OnCall=" & cComboSelection)

                        Case "cboPhysician"
                            SQLBuilder.Append(" AND PhysicianMix=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_PhysPract=" & cComboSelection)

                        Case "cboCancer"
                            SQLBuilder.Append(" AND CancerMix_Query=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Cancer=" & cComboSelection)

                        Case "cboFacility"
                            ' "Yes" matches any stored value other than "No". Any other choice is
                            ' matched exactly.
                            Select Case cComboSelection
                                Case "No"
                                    SQLBuilder.Append(" AND FacilityTeam_Query=""No""")
                                    ' The "%" in this label key stays in the file label, because
                                    ' only cSQL gets the "%" encoding.
                                    QueryEngBuilder.Append("_FTPD%=" & cComboSelection)

                                Case "Yes"
                                    SQLBuilder.Append(" AND FacilityTeam_Query<>""No""")
                                    QueryEngBuilder.Append("_FTPD%=" & cComboSelection)

                                Case Else
                                    SQLBuilder.Append(" AND FacilityTeam_Query=""" & cComboSelection & """")
                                    QueryEngBuilder.Append("_FTPD%=" & cComboSelection)
                            End Select

                        Case "cboContinuous"
                            ' Same three-way rule as the facility combo: No is exact, Yes is
                            ' anything except No, and any other text is matched exactly.
                            Select Case cComboSelection
                                Case "No"
                                    SQLBuilder.Append(" AND CrisisCareServed_Query=""No""")
                                    QueryEngBuilder.Append("_CrisisPct=" & cComboSelection)

                                Case "Yes"
                                    SQLBuilder.Append(" AND CrisisCareServed_Query<>""No""")
                                    QueryEngBuilder.Append("_CrisisPct=" & cComboSelection)

                                Case Else
                                    SQLBuilder.Append(" AND CrisisCareServed_Query=""" & cComboSelection & """")
                                    QueryEngBuilder.Append("_CrisisPct=" & cComboSelection)
                            End Select

                        Case "cboIncentive"
                            ' Same three-way rule again, applied to the marketing incentive
                            ' column.
                            Select Case cComboSelection
                                Case "No"
                                    SQLBuilder.Append(" AND MarketingIncentive_Query=""No""")
                                    QueryEngBuilder.Append("_MktIn=" & cComboSelection)

                                Case "Yes"
                                    SQLBuilder.Append(" AND MarketingIncentive_Query<>""No""")
                                    QueryEngBuilder.Append("_MktIn=" & cComboSelection)

                                Case Else
                                    SQLBuilder.Append(" AND MarketingIncentive_Query=""" & cComboSelection & """")
                                    QueryEngBuilder.Append("_MktIn=" & cComboSelection)
                            End Select

                        Case "cboRemoteDevices"
                            SQLBuilder.Append(" AND UsingFieldDevices=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_FieldDev=" & cComboSelection)

                        Case "cboWebBased"
                            SQLBuilder.Append(" AND PCSystem=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Web=" & cComboSelection)

                        Case "cboMileagePractice"
                            SQLBuilder.Append(" AND MileageTrackDevice=""" & cComboSelection & """")
                            QueryEngBuilder.Append("_Mileage=" & cComboSelection)

                        Case "cboTelehealth"
                            ' The four labels map to codes 1 to 4 in order. Unlike the other coded
                            ' combos, any other non-empty text still adds a condition, comparing
                            ' the column with the bare word ERROR.
                            Select Case cComboSelection
                                Case "Aggressive"
                                    SQLBuilder.Append(" AND TelehealthPractice=1")
                                Case "Limited"
                                    SQLBuilder.Append(" AND TelehealthPractice=2")
                                Case "Contract"
                                    SQLBuilder.Append(" AND TelehealthPractice=3")
                                Case "None"
                                    SQLBuilder.Append(" AND TelehealthPractice=4")
                                Case Else
                                    SQLBuilder.Append(" AND TelehealthPractice=ERROR")
                            End Select
                            QueryEngBuilder.Append("_Telehealth=" & cComboSelection)

                        Case "cboCallCenter"
                            ' The four labels map to codes 1 to 4 in order, so "Outsource Local"
                            ' becomes CallCenterPractice=3. Any other text adds only the label
                            ' piece.
                            Select Case cComboSelection
                                Case "In-House"
                                    SQLBuilder.Append(" AND CallCenterPractice=1")
                                Case "Outsource National"
                                    SQLBuilder.Append(" AND CallCenterPractice=2")
                                Case "Outsource Local"
                                    SQLBuilder.Append(" AND CallCenterPractice=3")
                                Case "Mix"
                                    SQLBuilder.Append(" AND CallCenterPractice=4")
                            End Select
                            QueryEngBuilder.Append("_CallCenter=" & cComboSelection)

                    End Select
                End If
            Next
        End With
    End Sub
End Module
