''' <summary>
''' Shared state read and written by the forms, the calculators and the export: server settings,
''' query criteria and report names, the member's ID and password, step flags, the three DataSets
''' the steps fill, and the indicator colours.
''' </summary>
Public Module GV
    'Benchmarking server and results database: My Project settings (app.config).
    Public cServer As String = My.Settings.Server
    Public cConnectString As String = My.Settings.ConnectString
    Public cVersion As String = "24_0_0" 'Server folder of this release.
    ''' <summary>
    ''' ToString(3) keeps major.minor.build of the assembly version.
    ''' </summary>
    Public sVersion As String = GetType(GV).Assembly.GetName().Version.ToString(3)

    ''' <summary>
    ''' cURL holds the last request built and cHTML the server's reply to it; cHTML stays empty when
    ''' the server can't be reached.
    ''' </summary>
    Public cURL As String = String.Empty
    Public cHTML As String = String.Empty

    'Query criteria and the report's name.
    Public cQueryParm As String = String.Empty
    Public cQueryEng As String = String.Empty
    Public cRegion As String = String.Empty
    Public cSpecialGroup As String = String.Empty

    'Member and its result tables.
    Public cMVIIDtarget As String = String.Empty
    Public cMVIpassWord As String = String.Empty
    Public cDBname As String = String.Empty
    Public cResultName As String = String.Empty
    Public cResultPgm As String = String.Empty

    Public lBadPass As Boolean
    Public lQueuedQuery As Boolean
    Public cFailedQueries As String = String.Empty
    Public lClearCriteria As Boolean

    Public ResultsDataSet As New DataSet
    ''' <summary>
    ''' ExportToExcel writes every table in VendorsDataSet and ProcessedDataSet, so tables left from
    ''' a previous query would also be exported.
    ''' </summary>
    Public VendorsDataSet As New DataSet
    Public ProcessedDataSet As New DataSet

    'Indicator colours.
    Public GreenColor As Color = Color.LimeGreen
    Public RedColor As Color = Color.Red
    Public OrangeColor As Color = Color.Orange
    Public YellowColor As Color = Color.Yellow
    Public WhiteColor As Color = Color.White
End Module
