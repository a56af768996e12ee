' Holds the activation settings for the whole process as module fields and fills them in for one
' product. loadActivationData reads the current SoftName, records the physical address of the
' first network interface, and sets the update and version addresses, the three code multipliers
' and the PwdEncoder code and number for that product. SoftName must therefore be assigned before
' it runs. For any enum value that the Select does not list, the fields keep their earlier values.
' StateUP separately reopens the shared cnUP connection against the Activation connection string
' and queries the versions table through the shared cmdUP command.
Imports System.Data.SqlClient
Imports MySql
Imports MySql.Data.MySqlClient


Module Activation

    ''' <summary>
    ''' Set per product by loadActivationData, together with VersionURL and Softwarelink.
    ''' </summary>
    Public UpdateLink As String
    ''' <summary>
    ''' ErrorAct, DATATYPE and SYSTEM_DATE_DIFF each receive a string that depends on the product.
    ''' Clinic and hospital editions share the bare names, while the other products add a suffix
    ''' such as V_a, C_a, R_a, PGR or a BC prefix.
    ''' </summary>
    Public ErrorAct As String
    Public DATATYPE As String
    Public SYSTEM_DATE_DIFF As String
    Public SoftName As softwarenames
    Public Softwarelink As String
    Public VersionURL As String
    ''' <summary>
    ''' Filled by loadActivationData from getMacAddress, before the product Select runs.
    ''' </summary>
    Public MacAddress As String
    ''' <summary>
    ''' Integer copy of PwdEncoder.ProductCode, converted implicitly from the string, so "10001"
    ''' becomes 10001.
    ''' </summary>
    Public MyVersionId As Integer
    ''' <summary>
    ''' The three multipliers are chosen per product: VeternaryGate gives 7, 6 and 1, while SolroDor
    ''' gives 8 for advance and 9 for standard. The advance value is therefore not always the
    ''' largest.
    ''' </summary>
    Public CodeMultiplyAdvance As Integer
    Public CodeMultiplStander As Integer
    Public CodeMultiplybasic As Integer
    Public same_Version As Boolean = False
    Public IsUpdateP As Boolean = False
    Public IsLocal As Boolean
    Public ServerName As String
    Public ConnectionString As String
    ''' <summary>
    ''' cnUP, cmdUP, drUP, adUP and cmdbUP are shared module instances that live as long as the
    ''' process. StateUP reuses cnUP and cmdUP on every call instead of creating new ones.
    ''' </summary>
    Public cnUP As New MySqlConnection
    Public cmdUP As New MySqlCommand
    ''' <summary>
    ''' Assigned by StateUP and closed there once its first row has been read.
    ''' </summary>
    Public drUP As MySqlDataReader
    Public adUP As New MySqlDataAdapter
    Public cmdbUP As New MySqlCommandBuilder
    Public sqlUP As String
    Public MySqlServerName As String
    Public MySqlConnectionString As String
    Public MySql As String
    Public UserMail As String
    Public ProjectName As String = "SolroDor"
    ''' <summary>
    ''' True makes FrmActivation's next Load skip the licence check once.
    ''' </summary>
    Public loadactivation As Boolean
    ''' <summary>
    ''' The local directory database, closed when the licence window hands over to Main.
    ''' </summary>
    Public cn As New MySqlConnection(ConfigurationManager.ConnectionStrings("Local").ConnectionString)
    Public appPath As String
    ''' <summary>
    ''' Most products have a plain value and an Sql value. CompanyGateSql and RestaurantGateSql have
    ''' no case in loadActivationData, so selecting them leaves the settings untouched.
    ''' </summary>
    Enum softwarenames
        ClinicGate
        HospitalGate
        VeternaryGate
        BodyCareGate
        CompanyGate
        RestaurantGate
        ClinicGateSql
        HospitalGateSql
        VeternaryGateSql
        BodyCareGateSql
        CompanyGateSql
        RestaurantGateSql
        SolroDor
    End Enum
    ''' <summary>
    ''' For example, ClinicGateSql matches ClinicGate except for its update and version files and an
    ''' EncodeNum of 4 instead of 3, and MyVersionId ends as 10001 in both.
    ''' </summary>
    Public Sub loadActivationData()
        ' The address is taken for every product, including values that no case handles.
        MacAddress = getMacAddress()
        Select Case SoftName
            Case softwarenames.ClinicGate
                UpdateLink = "http://www.vendor-portal.example/latestupdate/update.txt"
                ErrorAct = "ErrorAct"
                DATATYPE = "DATATYPE"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFF"
                Softwarelink = "http://www.vendor-portal.example/software/medical_billing_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/version.txt"
                CodeMultiplyAdvance = 3
                CodeMultiplStander = 2
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 3
                PwdEncoder.ProductCode = "10001"
            Case softwarenames.ClinicGateSql
                UpdateLink = "http://www.vendor-portal.example/latestupdate/ClinicSQLupdate.txt"
                ErrorAct = "ErrorAct"
                DATATYPE = "DATATYPE"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFF"
                Softwarelink = "http://www.vendor-portal.example/software/medical_billing_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/ClinicSQlversion.txt"
                CodeMultiplyAdvance = 3
                CodeMultiplStander = 2
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 4
                PwdEncoder.ProductCode = "10001"
            Case softwarenames.HospitalGate

                ' The hospital plain and Sql editions differ only in their update and version
                ' files and share product code 30102.
                UpdateLink = "http://www.vendor-portal.example/latestupdate/hupdate.txt"
                ErrorAct = "ErrorAct"
                DATATYPE = "DATATYPE"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFF"
                Softwarelink = "http://vendor-portal.example/software/hospital_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/hversion.txt"
                CodeMultiplyAdvance = 3
                CodeMultiplStander = 2
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 3
                PwdEncoder.ProductCode = "30102"
            Case softwarenames.HospitalGateSql

                UpdateLink = "http://www.vendor-portal.example/latestupdate/hsqlupdate.txt"
                ErrorAct = "ErrorAct"
                DATATYPE = "DATATYPE"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFF"
                Softwarelink = "http://vendor-portal.example/software/hospital_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/hsqlversion.txt"
                CodeMultiplyAdvance = 3
                CodeMultiplStander = 2
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 3
                PwdEncoder.ProductCode = "30102"
            Case softwarenames.VeternaryGate

                UpdateLink = "http://www.vendor-portal.example/latestupdate/vupdate.txt"
                ErrorAct = "ErrorActV_a"
                DATATYPE = "DATATYPEV_a"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFFV_a"
                Softwarelink = "http://www.vendor-portal.example/software/veterinary_practice_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/vversion.txt"
                MyVersionId = PwdEncoder.ProductCode
                CodeMultiplyAdvance = 7
                CodeMultiplStander = 6
                CodeMultiplybasic = 1
                PwdEncoder.ProductCode = "50014"
                PwdEncoder.EncodeNum = 6
            Case softwarenames.VeternaryGateSql

                UpdateLink = "http://www.vendor-portal.example/latestupdate/vSupdate.txt"
                ErrorAct = "ErrorActV_a"
                DATATYPE = "DATATYPEV_a"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFFV_a"
                Softwarelink = "http://www.vendor-portal.example/software/veterinary_practice_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/vSversion.txt"
                MyVersionId = PwdEncoder.ProductCode
                CodeMultiplyAdvance = 7
                CodeMultiplStander = 6
                CodeMultiplybasic = 1
                PwdEncoder.ProductCode = "50014"
                PwdEncoder.EncodeNum = 6
            Case softwarenames.BodyCareGate

                UpdateLink = "http://www.vendor-portal.example/latestupdate/bodyupdate.txt"
                ErrorAct = "BCErrorAct"
                DATATYPE = "BCDATATYPE"
                SYSTEM_DATE_DIFF = "BCSYSTEM_DATE_DIFF"
                Softwarelink = "http://www.vendor-portal.example/software/beauty_salon_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/bodyversion.txt"
                CodeMultiplyAdvance = 5
                CodeMultiplStander = 4
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 5
                PwdEncoder.ProductCode = "90000"
            Case softwarenames.BodyCareGateSql

                UpdateLink = "http://www.vendor-portal.example/latestupdate/bsupdate.txt"
                ErrorAct = "BCErrorAct"
                DATATYPE = "BCDATATYPE"
                SYSTEM_DATE_DIFF = "BCSYSTEM_DATE_DIFF"
                Softwarelink = "http://www.vendor-portal.example/software/beauty_salon_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/bsversion.txt"
                ' The Sql edition of BodyCareGate uses multipliers 3, 2 and 1 rather than the 5, 4
                ' and 1 of the plain edition, but keeps the same EncodeNum and product code.
                CodeMultiplyAdvance = 3
                CodeMultiplStander = 2
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 5
                PwdEncoder.ProductCode = "90000"
            Case softwarenames.RestaurantGate

                UpdateLink = "http://www.vendor-portal.example/latestupdate/Rsupdate.txt"
                ErrorAct = "ErrorActR_a"
                DATATYPE = "DATATYPER_a"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFFR_a"
                Softwarelink = "http://www.vendor-portal.example/software/restaurant_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/Rsversion.txt"
                CodeMultiplyAdvance = 5
                CodeMultiplStander = 4
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 8
                PwdEncoder.ProductCode = "20001"
            Case softwarenames.CompanyGate

                UpdateLink = "http://www.vendor-portal.example/latestupdate/coupdate.txt"
                ErrorAct = "ErrorActC_a"
                DATATYPE = "DATATYPEC_a"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFFC_a"
                Softwarelink = "http://www.vendor-portal.example/software/purchase_orders_software"
                VersionURL = "http://www.vendor-portal.example/latestupdate/coversion.txt"
                CodeMultiplyAdvance = 5
                CodeMultiplStander = 4
                CodeMultiplybasic = 1
                PwdEncoder.EncodeNum = 7
                PwdEncoder.ProductCode = "70006"
            ' SolroDor is the only case with a bare site address as Softwarelink. Its product code
            ' "2525" yields a MyVersionId of 2525.
            Case softwarenames.SolroDor
                VersionURL = "http://www.vendor-portal.example/latestupdate/SGVersion.txt"
                UpdateLink = "http://www.vendor-portal.example/latestupdate/SGUpdate.txt"
                Softwarelink = "http://www.vendor-portal.example"
                ErrorAct = "ErrorActPGR"
                DATATYPE = "DATATYPEPGR"
                SYSTEM_DATE_DIFF = "SYSTEM_DATE_DIFFPGR"
                PwdEncoder.EncodeNum = 10
                PwdEncoder.ProductCode = "2525"
                CodeMultiplyAdvance = 8
                CodeMultiplStander = 9
                CodeMultiplybasic = 1

        End Select
        ' The version id is the code of the chosen product, so it is read once the Select set it.
        MyVersionId = PwdEncoder.ProductCode

    End Sub
    ''' <summary>
    ''' No return type is declared, so the function returns Object. PhysicalAddress.ToString gives
    ''' the address as uppercase hexadecimal digits with no separators. Element 0 is whichever
    ''' interface GetAllNetworkInterfaces lists first. With no interfaces, the index raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Function getMacAddress()
        Dim allNis() As System.Net.NetworkInformation.NetworkInterface
        allNis = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        Return allNis(0).GetPhysicalAddress.ToString
    End Function
    ''' <summary>
    ''' Reconnects cnUP to the server named in the configuration and runs a query on the versions
    ''' table. It shares cnUP and cmdUP with any other code in the program that uses them.
    ''' </summary>
    Public Sub StateUP()
        ' Closing first puts the connection into the Closed state, so the check below passes and
        ' the connection string can be replaced even if cnUP was open from an earlier call.
        cnUP.Close()
        ' The activation server is named by the setting "Activation" in App.config.
        ConnectionString = ConfigurationManager.ConnectionStrings("Activation").ConnectionString
        If cnUP.State = ConnectionState.Closed Then
            cnUP.ConnectionString = ConnectionString
            cnUP.Open()
            ' cmdUP is rebound to cnUP and given new text on each call, which overwrites any
            ' command another caller left on it.
            cmdUP.Connection = cnUP
            cmdUP.CommandType = CommandType.Text
            cmdUP.CommandText = "SELECT * FROM versions "

            ' The reader keeps cnUP busy while it is open, because an ADO.NET connection allows
            ' one open reader at a time.
            drUP = cmdUP.ExecuteReader
            ' Only the first row is examined, and reading it closes the reader, which frees cnUP
            ' for later commands.
            If drUP.Read Then
                If Not drUP.IsClosed Then drUP.Close()
            End If
        End If

    End Sub
End Module
