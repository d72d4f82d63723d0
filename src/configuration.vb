' Holds global login and database settings and chooses a database section from an INI file by
' matching this machine's first IP address against prefixes in that file. ConfigLoader must run
' before GetSqlConnString, because the connection string is built from the CF fields that
' ConfigLoader fills. The login fields and AuthenStatus are module-wide state that any code in the
' program can read.
Imports System.Data.SqlClient
Imports System.Net

Module Configuration


    ''' <summary>
    ''' These stay unset until ConfigLoader finds exactly one matching section.
    ''' </summary>
    Public CFDescription, CFDataSource, CFDatabase, CFUser, CFPasswd As Object
    Public LoginUser As Object
    Public LoginName As Object
    Public LoginLevel As Object
    Public ManagerFlag As Object
    Public AccountFlag As Object
    Public AuthenStatus As Boolean

    Public Department As String = ""

    Function ConfigLoader(ByVal inipath As String) As ArrayList
        Dim Objini As IniFile
        Dim IpArray As ArrayList
        Dim Number As Integer
        Dim AutoConnectFlag As String
        Dim i As Integer


        Dim Iphostentrys As IPHostEntry

        ' Only the first address in the host's list takes part in matching.
        Iphostentrys = Dns.GetHostByName(Environment.MachineName)
        Dim Ips As IPAddress() = Iphostentrys.AddressList
        Dim ComputerIpStr As String
        ComputerIpStr = Ips(0).ToString

        ConfigLoader = New ArrayList

        Objini = New IniFile(inipath)
        IpArray = New ArrayList
        ' The count defaults to 5. Val turns non-numeric text into 0, and with a count of 0 the
        ' loop reads no sections.
        Number = Val(Objini.GetString("GENERAL", "DATABASE_COUNT", "5"))
        AutoConnectFlag = Objini.GetString("GENERAL", "AUTO_SELECT_SERVER", "")

        ' A value of "false" in any letter case returns an empty list before any section is read.
        ' A missing or empty flag lets matching continue.
        If AutoConnectFlag.ToUpper.CompareTo("FALSE") = 0 Then
            Exit Function
        End If

        For i = 1 To Number
            ' Section names are padded to two digits by the "00" format, so i = 3 reads
            ' DATABASE_03.
            IpArray.Add(Objini.GetString("DATABASE_" & i.ToString("00"), "IPFORMAT", "192.168.1"))
        Next
        '----- check ip computer with configfile
        Dim FoundSection As Integer = 0
        Dim ipformat As String
        For i = 0 To IpArray.Count - 1
            ipformat = Left(ComputerIpStr, IpArray(i).ToString.Length)
            If String.Compare(IpArray(i).ToString, ipformat) = 0 Then
                ' The list holds 1-based section numbers, to match the section names.
                ConfigLoader.Add(i + 1)
            End If
        Next
        ' When no section or several sections match, the CF fields are left unchanged, and the
        ' caller can tell the case apart by the list count.
        If ConfigLoader.Count = 0 Then Exit Function
        If ConfigLoader.Count = 1 Then
            FoundSection = ConfigLoader.Item(0)
            Try
                CFDescription = Objini.GetString("DATABASE_" & FoundSection.ToString("00"), "DESCRIPTION", "")
                CFDataSource = Objini.GetString("DATABASE_" & FoundSection.ToString("00"), "DATASOURCE", "DBSERVER01")
                CFDatabase = Objini.GetString("DATABASE_" & FoundSection.ToString("00"), "DATABASE_ACCOUNT", "CS_ACCOUNT")
                CFUser = Objini.GetString("DATABASE_" & FoundSection.ToString("00"), "SQLUSER", "sa")
                CFPasswd = Objini.GetString("DATABASE_" & FoundSection.ToString("00"), "SQLPASSWD", "<password>")

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Function

    Public Function GetSqlConnString() As String
        ' The string is built by plain concatenation of the CF fields. persist security info=False
        ' keeps the password from being read back from the connection's string once it is open.
        Return "workstation id=" & CFDataSource & ";packet size=4096;user id=" & CFUser & ";Password=" & CFPasswd _
                                & ";data source=" & CFDataSource & ";persist security info=False;initial catalog=" & CFDatabase
    End Function
End Module
