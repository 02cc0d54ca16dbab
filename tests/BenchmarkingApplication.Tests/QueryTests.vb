'The main window, and the query that GetData builds from its criteria.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class QueryTests
    ''' <summary>
    ''' Returns the application's default form instances, so the tests drive the same FrmQuery and
    ''' FrmPerformQuery that the program shows.
    ''' </summary>
    Friend Shared ReadOnly Property Forms As Benchmarking_Application.My.MyProject.MyForms
        Get
            Return Benchmarking_Application.My.MyProject.Forms
        End Get
    End Property

    <Fact>
    Public Sub BuildSQLStringEncodesTheCriteria()
        Dim query = Forms.FrmQuery
        query.ResetCriteria()
        query.cboRegion.Text = "East"
        query.cboADCRange.Text = "Over 300"
        query.cboAccred.Text = "JCAHO"
        query.cboOwner.Text = "Hospital or Health System Owned/Managed by System"
        query.cboDME.Text = "Mom & Pop's"
        query.cboFacility.Text = "Yes"
        query.cboTelehealth.Text = "Limited"
        query.txtcSpecialGroup.Text = "G1"
        GV.cQueryParm = String.Empty
        GV.cQueryEng = String.Empty

        Assert.True(GetData.BuildSQLString(False))

        ' In the expected string, "Over 300" becomes LIKE 'O%' with % encoded as %25, JCAHO
        ' becomes fAccredited=5, the owner text is shortened to Hospital/Mgd, & becomes %26 and
        ' the apostrophe is escaped with a backslash.
        Assert.Equal("%20AND%20cRegion='East'%20AND%20cADCGroup%20LIKE%20'O%25'%20AND%20cOwnership='Hospital/Mgd'" &
                     "%20AND%20fAccredited=5%20AND%20cSpecialGroup%20LIKE%20'%25,G1,%25'%20AND%20cDMEVendor='Mom%20%26%20Pop\'s'" &
                     "%20AND%20cFacilityTeam<>'No'%20AND%20fContractLabor=2", GV.cQueryParm)
        ' In the English name each criterion becomes Label=Value_, and spaces and the slash in
        ' values turn into underscores.
        Assert.Equal("Region=East_ADC=Over_300_Owner=Hospital_Mgd_Accred=JCAHO_SGroup=G1_DME=Mom_&_Pop's_FTPD%=Yes_Telehealth=Limited_",
                     GV.cQueryEng)
        Assert.Equal("East", GV.cRegion)
        query.ResetCriteria()

        'A typed double quote is escaped and can't end its value; + and # reach the server as typed.
        query.txtcSpecialGroup.Text = """G1"""
        query.cboPharmacy.Text = "Rx+ ""One"" #1"
        GV.cQueryParm = String.Empty
        GetData.BuildSQLString(False)
        ' Each double quote becomes two single quotes, + is sent as %2B and # as %23.
        Assert.Equal("%20AND%20cSpecialGroup%20LIKE%20'%25,''G1'',%25'%20AND%20cPharmacyVendor='Rx%2B%20''One''%20%231'", GV.cQueryParm)
        query.ResetCriteria()
    End Sub
End Class
