''' <summary>
''' Turns the choices made in the query form's combo boxes and special-group text box into two
''' accumulated strings: cQueryParm, a chain of AND filter clauses, and cQueryEng, a readable
''' summary made of _Label=value fragments. BuildSQLString is the entry point. It runs the general,
''' vendor and model builders in that order, and each builder reads the combo boxes on one tab of
''' FrmQuery and appends to the same two shared strings. It then percent-encodes and quote-escapes
''' cQueryParm, flattens separators in cQueryEng to underscores, can show both on the form, and
''' trims the leading underscore from cQueryEng. Neither string is cleared here, so whatever they
''' held before the call stays at the front.
''' </summary>
Module GetData
    'Build the query string from the user's interface choices.
    Public Function BuildSQLString(lShowDebug As Boolean) As Boolean
        ' The builders run in a fixed order, so general-tab clauses come before vendor clauses,
        ' and vendor clauses come before model clauses, in both strings.
        Call BuildGeneralOptions()
        Call BuildVendorOptions()
        Call BuildModelOptions()

        ' Update the Query display in the interface.
        cQueryParm = Replace(cQueryParm, "%", "%25")
        ' These encoding steps depend on their order. Percent signs, replaced just above, are
        ' encoded before any step that adds a percent escape, so the later %26, %20, %2B and %23
        ' are not encoded twice; LIKE "O%" becomes LIKE%20'O%25'. Backslashes are doubled before
        ' the next step adds its own backslashes.
        cQueryParm = Replace(cQueryParm, "\", "\\")
        cQueryParm = Replace(cQueryParm, "'", "\'")
        ' Double quotes become single quotes only after the existing single quotes were escaped,
        ' so the quotes that delimit each value are left unescaped. Example: ' AND cRegion="West
        ' Coast"' ends up as %20AND%20cRegion='West%20Coast'.
        cQueryParm = Replace(cQueryParm, Chr(34), "'")
        cQueryParm = Replace(cQueryParm, "&", "%26")
        cQueryParm = Replace(cQueryParm, " ", "%20")
        cQueryParm = Replace(cQueryParm, "+", "%2B")
        cQueryParm = Replace(cQueryParm, "#", "%23")

        ' Only the %20 sequence and literal spaces, backslashes and slashes become underscores;
        ' other characters stay, including the % in _FTPD%=. For example, _Owner=Hospital/Mgd
        ' becomes _Owner=Hospital_Mgd.
        cQueryEng = Replace(cQueryEng, "%20", "_")
        cQueryEng = Replace(cQueryEng, " ", "_")
        cQueryEng = Replace(cQueryEng, "\", "_")
        cQueryEng = Replace(cQueryEng, "/", "_")

        ' The debug display runs before the trim below, so txtQueryEng shows the summary with its
        ' leading underscore, while the stored string loses it afterwards.
        If lShowDebug = True Then
            FrmQuery.txtQuery.Text = cQueryParm
            FrmQuery.txtQueryEng.Text = cQueryEng
        End If

        ' Each fragment starts with an underscore, so dropping the first character removes the
        ' leading separator, and a trailing one is added. For example, _Region=West_State=TX
        ' becomes Region=West_State=TX_. An empty summary stays empty.
        If cQueryEng <> String.Empty Then cQueryEng = Right(cQueryEng, Len(cQueryEng) - 1) & "_"

        ' The result is True on every path; the real output is the two shared strings, not the
        ' return value.
        Return True
    End Function
    Private Sub BuildGeneralOptions()
        ' Handle the combo boxes
        For Each cbo In FrmQuery.tabGeneral.Controls.OfType(Of ComboBox)()
            ' Double quotes in the selection are doubled so the value stays inside the
            ' double-quoted literal it is placed in; this escaped form also goes into cQueryEng
            ' and cRegion. Only combo boxes placed directly on the tab are visited, not boxes
            ' nested inside inner containers.
            Dim sValue = Replace(cbo.Text, Chr(34), Chr(34) & Chr(34))
            ' An empty selection means no filter for that box, so it adds nothing to either
            ' string.
            If Not String.IsNullOrEmpty(sValue) Then

                ' The box name, not its position, decides which column is filtered; names that
                ' match no case are ignored. The clause order follows the tab's control
                ' collection.
                Select Case cbo.Name
                    Case "cboRegion"
                        cQueryParm = cQueryParm & " AND cRegion=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Region=" & sValue
                        ' The region is also kept in cRegion, separately from the two query
                        ' strings.
                        cRegion = sValue
                    Case "cboADCRange"
                        Select Case sValue
                            ' Over 300 uses a prefix match, so any cADCGroup beginning with O
                            ' satisfies it; every other range needs an exact match.
                            Case "Over 300"
                                cQueryParm = cQueryParm & " AND cADCGroup LIKE " & Chr(34) & "O%" & Chr(34)
                            Case Else
                                cQueryParm = cQueryParm & " AND cADCGroup=" & Chr(34) & sValue & Chr(34)
                        End Select
                        cQueryEng = cQueryEng & "_ADC=" & sValue
                    Case "cboState"
                        cQueryParm = cQueryParm & " AND cState=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_State=" & sValue
                    Case "cboAreaType"
                        cQueryParm = cQueryParm & " AND cPrimaryArea=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_ServArea=" & sValue
                    Case "cboFiscalInterm"
                        cQueryParm = cQueryParm & " AND cSpare92=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_FI=" & sValue
                    Case "cboInpatient"
                        ' Inpatient choices map to numeric codes: Yes excludes code 5, No requires
                        ' code 5, and the four percentage bands are codes 1 to 4. Any other text
                        ' adds no clause, though the summary still records it.
                        Select Case sValue
                            Case "Yes"
                                cQueryParm = cQueryParm & " AND fIPGIPPercent<>5"
                            Case "No"
                                cQueryParm = cQueryParm & " AND fIPGIPPercent=5"
                            Case "0-25"
                                cQueryParm = cQueryParm & " AND fIPGIPPercent=1"
                            Case "26-50"
                                cQueryParm = cQueryParm & " AND fIPGIPPercent=2"
                            Case "51-75"
                                cQueryParm = cQueryParm & " AND fIPGIPPercent=3"
                            Case "76-100"
                                cQueryParm = cQueryParm & " AND fIPGIPPercent=4"
                        End Select
                        cQueryEng = cQueryEng & "_IPU=" & sValue
                    Case "cboServiceLine"
                        cQueryParm = cQueryParm & " AND cPalliativeCare=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Pall=" & sValue
                    Case "cboOwner"
                        ' Long ownership labels map to shorter stored values, and the summary uses
                        ' the short form. Text that matches none of these cases adds nothing to
                        ' either string, unlike most boxes, which record the summary regardless.
                        Select Case sValue
                            Case "Academic Affiliation"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Academic" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Academic"
                            Case "Component of Home Health Entity"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Component of HH" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Component of HH"
                            Case "Free-Standing/Community Owned"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Free-Standing" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Free-Standing"
                            Case "Government"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Government" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Government"
                            Case "Hospital or Health System Owned/Hospice operates as free-standing"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Hospital/Hosp Run" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Hospital/Hosp Run"
                            Case "Hospital or Health System Owned/Managed by System"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Hospital/Mgd" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Hospital/Mgd"
                            Case "Investor-Owned"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Investor-Owned" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Investor-Owned"
                            Case "Other"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Other" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Other"
                            Case "Other Healthcare System"
                                cQueryParm = cQueryParm & " AND cOwnership=" & Chr(34) & "Other Healthcare Sys" & Chr(34)
                                cQueryEng = cQueryEng & "_Owner=Other HealthCare Sys"
                        End Select
                    Case "cboProfitStatus"
                        ' Only the first character of the choice is matched, as a prefix; for
                        ' example, a choice beginning with N gives cNotForProfit LIKE "N%".
                        cQueryParm = cQueryParm & " AND cNotForProfit LIKE " & Chr(34) & Left(sValue, 1) & "%" & Chr(34)
                        cQueryEng = cQueryEng & "_Tax=" & sValue
                    Case "cboCertOfNeed"
                        cQueryParm = cQueryParm & " AND cSpare91=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_CON=" & sValue
                    Case "cboAccred"
                        ' Accreditation maps None, ACHC, CHAP and JCAHO to codes 2 to 5; any other
                        ' text adds no clause but still appears in the summary.
                        Select Case sValue
                            Case "None"
                                cQueryParm = cQueryParm & " AND fAccredited=2"
                            Case "ACHC"
                                cQueryParm = cQueryParm & " AND fAccredited=3"
                            Case "CHAP"
                                cQueryParm = cQueryParm & " AND fAccredited=4"
                            Case "JCAHO"
                                cQueryParm = cQueryParm & " AND fAccredited=5"
                        End Select
                        cQueryEng = cQueryEng & "_Accred=" & sValue
                End Select
            End If
        Next cbo

        ' Handle the Special Group
        If Not String.IsNullOrEmpty(FrmQuery.txtcSpecialGroup.Text) Then
            ' The special group is read straight from the text box. cSpecialGroup and the summary
            ' get the raw text, and only the query copy has its double quotes doubled.
            Dim sSpecial = FrmQuery.txtcSpecialGroup.Text
            cSpecialGroup = sSpecial
            ' The value is wrapped as %,value,% so it matches only where it sits between commas in
            ' the stored cSpecialGroup. For example, G1 matches ,G1,G2, but not ,G10,.
            cQueryParm = cQueryParm & " AND cSpecialGroup LIKE " & Chr(34) & "%," & Replace(sSpecial, Chr(34), Chr(34) & Chr(34)) & ",%" & Chr(34)
            cQueryEng = cQueryEng & "_SGroup=" & sSpecial
        End If

    End Sub
    ''' <summary>
    ''' Each vendor box is a plain equality filter on one column. Several column names differ from
    ''' the box labels, so this mapping is the only link between a box and the column it filters.
    ''' </summary>
    Private Sub BuildVendorOptions()
        'Handle the combo boxes
        For Each cbo In FrmQuery.tabVendor.Controls.OfType(Of ComboBox)()
            ' Quote doubling and skipping of empty selections work as on the general tab, so a
            ' quote in a vendor name cannot close the literal early.
            Dim sValue = Replace(cbo.Text, Chr(34), Chr(34) & Chr(34))
            If Not String.IsNullOrEmpty(sValue) Then

                Select Case cbo.Name
                    Case "cboPharmacy"
                        cQueryParm = cQueryParm & " AND cPharmacyVendor=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Pharm=" & sValue
                    Case "cboSupplies"
                        cQueryParm = cQueryParm & " AND cMedSupplyVen=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Supply=" & sValue
                    Case "cboDME"
                        cQueryParm = cQueryParm & " AND cDMEVendor=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_DME=" & sValue
                    Case "cboPatient"
                        cQueryParm = cQueryParm & " AND cPatientSys=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Patient=" & sValue
                    Case "cboAccounting"
                        cQueryParm = cQueryParm & " AND cAcctgSys=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Acct=" & sValue
                    Case "cboDonor"
                        cQueryParm = cQueryParm & " AND cDonorSys=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Donor=" & sValue
                    Case "cboMobilePhone"
                        cQueryParm = cQueryParm & " AND cSpare94=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_MobilePhone=" & sValue
                    Case "cboLandlinePhone"
                        cQueryParm = cQueryParm & " AND cSpare95=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Landline=" & sValue
                    Case "cboHealthInsurance"
                        cQueryParm = cQueryParm & " AND cSpare96=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_HealthIns=" & sValue
                    Case "cboRetirementInsurance"
                        cQueryParm = cQueryParm & " AND cExcelVersion=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_RetirementIns=" & sValue
                    Case "cboBusinessInsurance"
                        cQueryParm = cQueryParm & " AND cSpare97=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_BusinessIns=" & sValue
                    Case "cboBusinessConsultant"
                        cQueryParm = cQueryParm & " AND cLocationName=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_BusinessConsulting=" & sValue
                    Case "cboClinicalDocument"
                        cQueryParm = cQueryParm & " AND cModelCare=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_ClinicalDoc=" & sValue
                    Case "cboHiringSystem"
                        cQueryParm = cQueryParm & " AND cWindowsVersion=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_HiringEval=" & sValue
                    Case "cboBillingConsulting"
                        cQueryParm = cQueryParm & " AND cUsing_F9=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_BillingConsulting=" & sValue
                    Case "cboPayroll"
                        cQueryParm = cQueryParm & " AND cMAVersion=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_PayrollVendor=" & sValue
                End Select
            End If
        Next cbo

    End Sub
    ''' <summary>
    ''' Model options mix exact matches, translations from labels to codes, and Yes/No checks
    ''' against a stored No.
    ''' </summary>
    Private Sub BuildModelOptions()
        'Handle the combo boxes
        For Each cbo In FrmQuery.tabModel.Controls.OfType(Of ComboBox)()
            Dim sValue = Replace(cbo.Text, Chr(34), Chr(34) & Chr(34))
            If Not String.IsNullOrEmpty(sValue) Then

                Select Case cbo.Name
                    Case "cboOpenAccess"
                        ' Only the three listed labels produce a clause and a summary fragment,
                        ' each shortened to its leading word or phrase; any other text adds
                        ' nothing.
                        Select Case sValue
                            Case "Aggressive - Pays for chemo radiation dialysis transfusions etc."
                                cQueryParm = cQueryParm & " AND cOpenAccess=" & Chr(34) & "Aggressive" & Chr(34)
                                cQueryEng = cQueryEng & "_Access=Aggressive"
                            Case "Moderate - Pays for chemo & radiation"
                                cQueryParm = cQueryParm & " AND cOpenAccess=" & Chr(34) & "Moderate" & Chr(34)
                                cQueryEng = cQueryEng & "_Access=Moderate"
                            Case "Not Open Access"
                                cQueryParm = cQueryParm & " AND cOpenAccess=" & Chr(34) & "Not Open Access" & Chr(34)
                                cQueryEng = cQueryEng & "_Access=Not Open Access"
                        End Select
                    Case "cboOnCall"
                        ' The on-call labels are shortened for the query, but the summary records
                        ' the full label. Unmatched text adds only the summary fragment.
                        Select Case sValue
                            Case "Dedicated Only"
                                cQueryParm = cQueryParm & " AND cOnCallPractice=" & Chr(34) & "Dedicated Only" & Chr(34)
                            Case "Regular Staff Only"
                                cQueryParm = cQueryParm & " AND cOnCallPractice=" & Chr(34) & "Regular Only" & Chr(34)
                            Case "Outsource to Contracted entity"
                                cQueryParm = cQueryParm & " AND cOnCallPractice=" & Chr(34) & "Contracted" & Chr(34)
                            Case "Mix"
                                cQueryParm = cQueryParm & " AND cOnCallPractice=" & Chr(34) & "Mix" & Chr(34)
                            Case "Other"
                                cQueryParm = cQueryParm & " AND cOnCallPractice=" & Chr(34) & "Other" & Chr(34)
                        End Select
                        cQueryEng = cQueryEng & "_OnCall=" & sValue
                    Case "cboPhysician"
                        cQueryParm = cQueryParm & " AND cPhysicianMix=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_PhysPract=" & sValue
                    Case "cboCancer"
                        cQueryParm = cQueryParm & " AND cCancerMix=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Cancer=" & sValue
                    Case "cboFacility"
                        Select Case sValue
                            Case "No"
                                cQueryParm = cQueryParm & " AND cFacilityTeam=" & Chr(34) & "No" & Chr(34)
                                cQueryEng = cQueryEng & "_FTPD%=" & sValue
                            Case "Yes"
                                ' Yes matches every row whose cFacilityTeam is anything but No,
                                ' while choices other than Yes and No need an exact match. The
                                ' same three-way pattern is used for cCCareServed and
                                ' cMarketingIncentive below.
                                cQueryParm = cQueryParm & " AND cFacilityTeam<>" & Chr(34) & "No" & Chr(34)
                                cQueryEng = cQueryEng & "_FTPD%=" & sValue
                            Case Else
                                cQueryParm = cQueryParm & " AND cFacilityTeam=" & Chr(34) & sValue & Chr(34)
                                cQueryEng = cQueryEng & "_FTPD%=" & sValue
                        End Select
                    Case "cboContinuous"
                        Select Case sValue
                            Case "No"
                                cQueryParm = cQueryParm & " AND cCCareServed=" & Chr(34) & "No" & Chr(34)
                                cQueryEng = cQueryEng & "_CrisisPct=" & sValue
                            Case "Yes"
                                cQueryParm = cQueryParm & " AND cCCareServed<>" & Chr(34) & "No" & Chr(34)
                                cQueryEng = cQueryEng & "_CrisisPct=" & sValue
                            Case Else
                                cQueryParm = cQueryParm & " AND cCCareServed=" & Chr(34) & sValue & Chr(34)
                                cQueryEng = cQueryEng & "_CrisisPct=" & sValue
                        End Select
                    Case "cboIncentive"
                        Select Case sValue
                            Case "No"
                                cQueryParm = cQueryParm & " AND cMarketingIncentive=" & Chr(34) & "No" & Chr(34)
                                cQueryEng = cQueryEng & "_MktIn=" & sValue
                            Case "Yes"
                                cQueryParm = cQueryParm & " AND cMarketingIncentive<>" & Chr(34) & "No" & Chr(34)
                                cQueryEng = cQueryEng & "_MktIn=" & sValue
                            Case Else
                                cQueryParm = cQueryParm & " AND cMarketingIncentive=" & Chr(34) & sValue & Chr(34)
                                cQueryEng = cQueryEng & "_MktIn=" & sValue
                        End Select
                    Case "cboRemoteDevices"
                        cQueryParm = cQueryParm & " AND cUsingFieldDevices=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_FieldDev=" & sValue
                    Case "cboWebBased"
                        cQueryParm = cQueryParm & " AND cPCSystem=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Web=" & sValue
                    Case "cboMileagePractice"
                        cQueryParm = cQueryParm & " AND cSpare93=" & Chr(34) & sValue & Chr(34)
                        cQueryEng = cQueryEng & "_Mileage=" & sValue
                    Case "cboTelehealth"
                        ' The telehealth choices Aggressive, Limited, Contract and None map to
                        ' codes 1 to 4 in fContractLabor; the summary always gets the label as
                        ' chosen.
                        Select Case sValue
                            Case "Aggressive"
                                cQueryParm = cQueryParm & " AND fContractLabor=1"
                            Case "Limited"
                                cQueryParm = cQueryParm & " AND fContractLabor=2"
                            Case "Contract"
                                cQueryParm = cQueryParm & " AND fContractLabor=3"
                            Case "None"
                                cQueryParm = cQueryParm & " AND fContractLabor=4"
                            Case Else
                                cQueryParm = cQueryParm & " AND fContractLabor=ERROR"
                        End Select
                        cQueryEng = cQueryEng & "_Telehealth=" & sValue
                    Case "cboCallCenter"
                        ' Call center choices map to codes 1 to 4 in fNumberofDeaths. Unlisted
                        ' text adds no clause, but the summary still records it.
                        Select Case sValue
                            Case "In-House"
                                cQueryParm = cQueryParm & " AND fNumberofDeaths=1"
                            Case "Outsource National"
                                cQueryParm = cQueryParm & " AND fNumberofDeaths=2"
                            Case "Outsource Local"
                                cQueryParm = cQueryParm & " AND fNumberofDeaths=3"
                            Case "Mix"
                                cQueryParm = cQueryParm & " AND fNumberofDeaths=4"
                        End Select
                        cQueryEng = cQueryEng & "_CallCenter=" & sValue
                End Select
            End If
        Next cbo

    End Sub
End Module
