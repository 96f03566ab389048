' Reads SNMP sensor values, checks them against per-sensor alarm rules, and walks SNMP subtrees
' into a shared table. snmp_aktualisieren_aktiv polls every sensor row that CL_DB_SNMP loads and
' stores each reading. It uses SnmpSharpNet for versions 1 and 2, and SharpSnmpLib with a
' discovery round trip for version 3. snmp_auslesen_aktiv then reads the stored values back,
' compares each with its configured limit, and mails the sensor's recipients when the sensor first
' enters alarm. The two walk methods both write into WALK_Value and Walk_Counter, so a caller
' reads those rows after one walk and before starting the next.
Imports System.Threading
Imports System.Collections.Generic
Imports System.Net
Imports System.Linq
Imports System.Text
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports SnmpSharpNet
Imports Lextm.SharpSnmpLib
Imports Lextm.SharpSnmpLib.Messaging
Imports Lextm.SharpSnmpLib.Security


Public Class CL_SNMP
    ''' <summary>
    ''' Walk results, one row per returned variable: column 0 is the OID, column 1 the type name and
    ''' column 2 the value as text. Both walk methods clear rows 0 to 999999 and then refill them
    ''' from row 0.
    ''' </summary>
    Public WALK_Value(1000000, 2) As String
    ''' <summary>
    ''' Number of rows filled by the last walk that got past its early checks. Rows from this index
    ''' onward hold empty strings.
    ''' </summary>
    Public Walk_Counter As Double
    ''' <summary>
    ''' Evaluates every sensor against its stored reading. Judging by how the columns are used,
    ''' SNMP(i, n) holds 0 the sensor key, 1 the address, 2 the port, 5 the OID, 6 the description,
    ''' 7 the comparison mode and 8 the limit value. SNMP_Aktiv holds the latest reading at index 2
    ''' and its time at index 3.
    ''' </summary>
    Sub snmp_auslesen_aktiv()
        Dim cl_db_snmp As New CL_DB_SNMP
        Dim i As Integer = 0
        Dim alarm_send_true_or_false As Boolean
        Dim SNMP_Value_alarm As String = ""
        Dim cl_mail As New CL_Mail
        Dim mail_body As String = ""


        cl_db_snmp.SNMP_Senosr_Auslesen()
        ' Only sensors whose aktiv_status is True after Sensor_aktiv_Service_auslesen are
        ' evaluated. The flag is reset for each sensor so a previous alarm cannot trigger mail
        ' here.
        Do While i < cl_db_snmp.SNMP_Counter
            cl_db_snmp.Sensor_aktiv_Service_auslesen(cl_db_snmp.SNMP(i, 0))
            alarm_send_true_or_false = False
            If cl_db_snmp.aktiv_status = True Then
                ' vergleich status 
                If cl_db_snmp.SNMP(i, 7) = "Is" Then
                    ' "Is" and "Is Not" compare the reading and the limit as exact strings. "Is"
                    ' alarms when they differ, "Is Not" alarms when they match. With no alarm, the
                    ' reading itself becomes the new status text.
                    If cl_db_snmp.SNMP_Aktiv(2) = cl_db_snmp.SNMP(i, 8) Then
                        SNMP_Value_alarm = cl_db_snmp.SNMP_Aktiv(2)
                        alarm_send_true_or_false = False
                    Else
                        SNMP_Value_alarm = "ALARM - mail send - please reactivate after correcting the error"
                        alarm_send_true_or_false = True
                    End If
                End If
                If cl_db_snmp.SNMP(i, 7) = "Is Not" Then
                    If cl_db_snmp.SNMP_Aktiv(2) = cl_db_snmp.SNMP(i, 8) Then
                        SNMP_Value_alarm = "ALARM - mail send - please reactivate after correcting the error"
                        alarm_send_true_or_false = True
                    Else
                        SNMP_Value_alarm = cl_db_snmp.SNMP_Aktiv(2)
                        alarm_send_true_or_false = False
                    End If
                End If

                If cl_db_snmp.SNMP(i, 7) = "Lower Than" Then
                    ' "Lower Than" and "Higher Than" compare numbers taken from the text by
                    ' Text_entfernen. For example, with a limit of "20" and a reading of "18,5 %",
                    ' 18.5 < 20 raises an alarm under "Lower Than". A reading with no digits
                    ' counts as 0.
                    If Text_entfernen(cl_db_snmp.SNMP_Aktiv(2)) < Text_entfernen(cl_db_snmp.SNMP(i, 8)) Then
                        SNMP_Value_alarm = "ALARM - mail send - please reactivate after correcting the error"
                        alarm_send_true_or_false = True
                    Else
                        SNMP_Value_alarm = cl_db_snmp.SNMP_Aktiv(2)
                        alarm_send_true_or_false = False
                    End If
                End If
                If cl_db_snmp.SNMP(i, 7) = "Higher Than" Then
                    If Text_entfernen(cl_db_snmp.SNMP_Aktiv(2)) > Text_entfernen(cl_db_snmp.SNMP(i, 8)) Then
                        SNMP_Value_alarm = "ALARM - mail send - please reactivate after correcting the error"
                        alarm_send_true_or_false = True
                    Else
                        SNMP_Value_alarm = cl_db_snmp.SNMP_Aktiv(2)
                        alarm_send_true_or_false = False
                    End If
                End If
                ' eintragen check status changes
                If cl_db_snmp.SNMP_Status_Auslesen(cl_db_snmp.SNMP(i, 0)) <> SNMP_Value_alarm And cl_db_snmp.SNMP_Status_Auslesen(cl_db_snmp.SNMP(i, 0)).Contains("ALARM") = False Then
                    ' The status is only written when it changed and the stored status does not
                    ' already contain "ALARM". An alarmed sensor therefore keeps its alarm text
                    ' and sends no further mail until its status is changed elsewhere. Mail goes
                    ' out only on the transition into alarm.
                    cl_db_snmp.SNMP_Status_Update(cl_db_snmp.SNMP(i, 0), SNMP_Value_alarm)
                    If alarm_send_true_or_false = True Then
                        Dim cl_db_setting As New CL_DB_Settings
                        Dim Mail_subject As String = ""

                        cl_db_setting.Mail_subject_auslesen()
                        cl_db_setting.Mail_body_auslesen()

                        ' Per-sensor subject and body override the global SNMP mail settings. The
                        ' global ones are used only when the sensor's text is empty.
                        Mail_subject = cl_db_snmp.Get_Mail_Subject(cl_db_snmp.SNMP(i, 0))
                        mail_body = cl_db_snmp.Get_Mail_Body(cl_db_snmp.SNMP(i, 0))

                        If Mail_subject = "" Then
                            Mail_subject = cl_db_setting.mail_subject_snmp
                        End If
                        If mail_body = "" Then
                            mail_body = cl_db_setting.mail_body_snmp
                        End If

                        ' The same placeholders are replaced in body and subject. $snmpvalue is
                        ' the reading that caused the alarm, not the alarm text stored as status.
                        mail_body = Replace(mail_body, "$computername", My.Computer.Name)
                        mail_body = Replace(mail_body, "$snmptime", cl_db_snmp.SNMP_Aktiv(3))
                        mail_body = Replace(mail_body, "$snmpip", cl_db_snmp.SNMP(i, 1))
                        mail_body = Replace(mail_body, "$snmpoid", cl_db_snmp.SNMP(i, 5))
                        mail_body = Replace(mail_body, "$snmpdesc", cl_db_snmp.SNMP(i, 6))
                        mail_body = Replace(mail_body, "$snmpvalue", cl_db_snmp.SNMP_Aktiv(2))
                        mail_body = Replace(mail_body, "$snmpalarm", cl_db_snmp.SNMP(i, 8))
                        mail_body = Replace(mail_body, "$snmpcompare", cl_db_snmp.SNMP(i, 7))

                        Mail_subject = Replace(Mail_subject, "$computername", My.Computer.Name)
                        Mail_subject = Replace(Mail_subject, "$snmptime", cl_db_snmp.SNMP_Aktiv(3))
                        Mail_subject = Replace(Mail_subject, "$snmpip", cl_db_snmp.SNMP(i, 1))
                        Mail_subject = Replace(Mail_subject, "$snmpoid", cl_db_snmp.SNMP(i, 5))
                        Mail_subject = Replace(Mail_subject, "$snmpdesc", cl_db_snmp.SNMP(i, 6))
                        Mail_subject = Replace(Mail_subject, "$snmpvalue", cl_db_snmp.SNMP_Aktiv(2))
                        Mail_subject = Replace(Mail_subject, "$snmpalarm", cl_db_snmp.SNMP(i, 8))
                        Mail_subject = Replace(Mail_subject, "$snmpcompare", cl_db_snmp.SNMP(i, 7))

                        ' The alarm status is recorded even when mail is switched off for the
                        ' sensor. Get_All_Mail_To fills MailTo and MailTo_Counter, which
                        ' SMTP_Mail_Send then reads.
                        If cl_db_snmp.Mail_aktiv(cl_db_snmp.SNMP(i, 0)) = True Then
                            cl_db_snmp.Get_All_Mail_To(cl_db_snmp.SNMP(i, 0))
                            cl_mail.SMTP_Mail_Send(Mail_subject, mail_body, "", True, cl_db_snmp.MailTo, cl_db_snmp.MailTo_Counter)
                        End If

                    End If

                End If

            End If

            i = i + 1
        Loop


    End Sub
    ''' <summary>
    ''' Turns sensor text into a number by keeping only digits, minus signs, dots and commas. For
    ''' example, "-12 dBm" becomes "-12" and gives -12. Val stops at the first character it cannot
    ''' read, so "1.234.5" gives 1.234.
    ''' </summary>
    Function Text_entfernen(Text As String) As Double

        Dim ergebnis As Double = 0

        Text = Replace(Text, ",", ".")
        Dim laenge As String = "1234567890-.,"
        Dim testworld = Text
        Dim sb As New StringBuilder
        For intposition As Integer = 0 To Len(testworld) - 1
            If InStr(laenge, testworld.Substring(intposition, 1)) <> 0 Then
                sb.Append(testworld.Substring(intposition, 1))
            End If
        Next
        If sb.ToString <> "" Then
            ' Commas become dots first and Val reads the dot whatever the current culture, so
            ' "23.5 °C" and "23,5 °C" both give 23.5. Text with no digits gives 0.
            ergebnis = Val(sb.ToString)
        End If

        Return ergebnis

    End Function
    ''' <summary>
    ''' Polls every sensor and stores its current value. Column 4 selects the protocol. "Version 3"
    ''' uses the user in column 9, the password in 10, the privacy secret in 11 and the
    ''' authentication type in 12, lowercased for the "md5" test. Any other version uses the
    ''' community in column 3. A failed read is stored as whatever text the read returned, often "".
    ''' </summary>
    Sub snmp_aktualisieren_aktiv()
        Dim cl_db_snmp As New CL_DB_SNMP
        Dim i As Integer = 0
        Dim SNMP_Value_alarm As String = ""


        cl_db_snmp.SNMP_Senosr_Auslesen()
        Do While i < cl_db_snmp.SNMP_Counter
            If cl_db_snmp.SNMP(i, 4) = "Version 3" Then
                SNMP_Value_alarm = Wert_aus_SNMPknotenV3(cl_db_snmp.SNMP(i, 5), cl_db_snmp.SNMP(i, 1), cl_db_snmp.SNMP(i, 9), LCase(cl_db_snmp.SNMP(i, 12)), cl_db_snmp.SNMP(i, 10), cl_db_snmp.SNMP(i, 11), cl_db_snmp.SNMP(i, 2))
            Else
                SNMP_Value_alarm = Wert_aus_SNMPknoten(cl_db_snmp.SNMP(i, 5), cl_db_snmp.SNMP(i, 1), cl_db_snmp.SNMP(i, 3), cl_db_snmp.SNMP(i, 4), cl_db_snmp.SNMP(i, 2))
            End If
            cl_db_snmp.Sensor_SNMP_Data_eintragen(cl_db_snmp.SNMP(i, 0), SNMP_Value_alarm)

            i = i + 1
        Loop

    End Sub
    Public Function IP_Check(ByVal IP As String) As Boolean

        Dim Ergebnis As Boolean = False

        If IP.Length > 0 Then
            Dim numbers() As String = IP.Split(".")


            If numbers.Length = 4 Then
                Ergebnis = True
                For i = 0 To 3
                    If Not IsNumeric(numbers(i)) OrElse numbers(i).Length > 3 Then
                        Ergebnis = False
                        Exit For
                    End If
                    Dim value = Int32.Parse(numbers(i))
                    If i = 0 Then
                        If value < 10 Or value > 255 Then
                            Ergebnis = False
                            Exit For
                        End If
                    Else
                        If value < 0 Or value > 255 Then
                            Ergebnis = False
                            Exit For
                        End If
                    End If
                Next

            End If

        End If


        Return Ergebnis


    End Function
    ''' <summary>
    ''' Needs at least two dot-separated parts, with every part after the first numeric. The first
    ''' part is not checked, so ".1.3.6.1" passes with its empty leading part, while "1" and "1.3.x"
    ''' fail.
    ''' </summary>
    Public Function OID_Check(ByVal OID As String) As Boolean

        Dim Ergebnis As Boolean = False

        If OID.Length > 0 Then
            Dim numbers() As String = OID.Split(".")

            If numbers.Length > 1 Then
                Ergebnis = True
                For i = 1 To numbers.Length - 1

                    If Not IsNumeric(numbers(i)) Then
                        Ergebnis = False
                        Exit For
                    End If
                    Dim value = Int32.Parse(numbers(i))


                Next

            End If

        End If


        Return Ergebnis


    End Function
    ''' <summary>
    ''' Walks the subtree under oid with SnmpSharpNet, defaulting the community to "public" and the
    ''' port to 161. If SimpleSnmp is not valid, the method returns before clearing, so WALK_Value
    ''' and Walk_Counter keep the previous walk's rows.
    ''' </summary>
    Public Sub WALK_SNMP(ip As String, oid As String, community As String, SNMP_Version As String, Port As String)
        Dim target As String = ip
        Dim i_counter As Double = 0
        'Create SimpleSnmp class
        If community = "" Then
            community = "public"
        End If
        Dim snmp As SimpleSnmp = New SimpleSnmp(target, If(Port = "", 161, CInt(Port)), community)


        If Not snmp.Valid Then
            Exit Sub
        Else


            Do While i_counter < 1000000
                WALK_Value(i_counter, 0) = ""
                WALK_Value(i_counter, 1) = ""
                WALK_Value(i_counter, 2) = ""
                i_counter = i_counter + 1
            Loop
            i_counter = 0
            Dim result As Dictionary(Of Oid, AsnType)


            If SNMP_Version = "Version 1" Then
                result = snmp.Walk(SnmpVersion.Ver1, oid)
            End If
            If SNMP_Version = "Version 2" Then
                result = snmp.Walk(SnmpVersion.Ver2, oid)
            End If
            If SNMP_Version = "Version 3" Then
                result = snmp.Walk(SnmpVersion.Ver3, oid)
            End If
            ' Column 1 uses SnmpSharpNet's SNMP type name. WalkV3 instead stores the .NET class
            ' name of the value.
            If Not result Is Nothing Then
                For Each kvp As KeyValuePair(Of Oid, AsnType) In result
                    WALK_Value(i_counter, 0) = kvp.Key.ToString
                    WALK_Value(i_counter, 1) = SnmpConstants.GetTypeName(kvp.Value.Type)
                    WALK_Value(i_counter, 2) = kvp.Value.ToString
                    i_counter = i_counter + 1
                Next

            End If

        End If
        Walk_Counter = i_counter

    End Sub
    ''' <summary>
    ''' Reads a single OID and returns its value as text, defaulting the community to "public" and
    ''' the port to 161. If the result holds several entries, the last one wins. An empty or missing
    ''' result returns "".
    ''' </summary>
    Public Function Wert_aus_SNMPknoten(ByVal Knoten As String, ByVal ipaddr As String, ByVal community As String, ByVal SNMP_Version As String, ByVal Port As String) As String

        Dim strings As String() = {Knoten}
        Dim erg As String = ""
        If community = "" Then
            community = "public"
        End If
        If Port = "" Then
            Port = "161"
        End If


        Dim snmp As SimpleSnmp = New SimpleSnmp()


        snmp = New SimpleSnmp(ipaddr, Port, community)


        Dim result As Dictionary(Of Oid, AsnType)
        If SNMP_Version = "Version 1" Then
            result = snmp.Get(SnmpVersion.Ver1, strings)
        End If
        If SNMP_Version = "Version 2" Then
            result = snmp.Get(SnmpVersion.Ver2, strings)
        End If
        If SNMP_Version = "Version 3" Then
            result = snmp.Get(SnmpVersion.Ver3, strings)
        End If


        If Not result Is Nothing Then
            For Each kvp As KeyValuePair(Of Oid, AsnType) In result

                erg = kvp.Value.ToString

            Next

        End If
        Return erg

    End Function
    ''' <summary>
    ''' Reads one OID over SNMPv3 with a 1000 ms timeout per request. The caller passes SecureType
    ''' lowercased. "md5" selects MD5 authentication, and any other value selects SHA1.
    ''' </summary>
    Public Function Wert_aus_SNMPknotenV3(ByVal Knoten As String, ByVal ipaddr As String, ByVal user As String, SecureType As String, password As String, secure As String, port As String) As String

        Dim timeout As Integer = 1000
        Dim Result As String = ""
        Dim privacypassword As String = secure
        Dim authProvider As IAuthenticationProvider
        If SecureType = "md5" Then
            authProvider = New MD5AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password))

        Else
            authProvider = New SHA1AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password))
        End If

        If port = "" Then
            port = "161"
        End If


        Dim privacyProvider As IPrivacyProvider

        ' An empty privacy secret means no encryption. Otherwise the secret is used as the DES
        ' privacy password.
        If secure = "" Then
            privacyProvider = New Lextm.SharpSnmpLib.Security.DefaultPrivacyProvider(authProvider)
        Else
            privacyProvider = New DESPrivacyProvider(New Lextm.SharpSnmpLib.OctetString(privacypassword), authProvider)
        End If



        Dim ip As System.Net.IPAddress
        ' A host name is resolved through DNS, and the first IPv4 address is taken. IPv6 addresses
        ' are skipped.
        If Not System.Net.IPAddress.TryParse(ipaddr, ip) Then


            Dim addresses As System.Net.IPAddress() = Dns.GetHostAddresses(ipaddr)


            For Each address As System.Net.IPAddress In addresses

                If address.AddressFamily = Sockets.AddressFamily.InterNetwork Then

                    ip = address

                    Exit For

                End If

            Next


        End If

        Dim e As New IPEndPoint(ip, port)

        ' SNMPv3 needs a discovery report (engine ID, boots, time) before an authenticated request
        ' can be built, so this round trip must come first. A device that does not answer in time,
        ' or refuses the request, leaves Result "", as in Wert_aus_SNMPknoten.
        Try
            Dim report = Messenger.GetNextDiscovery(SnmpType.GetRequestPdu).GetResponse(timeout, e)
            Dim message = New GetRequestMessage(VersionCode.V3, Messenger.NextMessageId, Messenger.NextRequestId, New Lextm.SharpSnmpLib.OctetString(user), New Variable() {New Variable(New ObjectIdentifier(Knoten))}, privacyProvider, Messenger.MaxMessageSize, report).GetResponse(timeout, e)


            For Each v In message.Pdu.Variables

                Result = v.Data.ToString

            Next
        Catch ex As Exception
        End Try
        Return Result

    End Function
    ''' <summary>
    ''' Walks the subtree under Knoten over SNMPv3 with GetBulk, 10 repetitions per request and a
    ''' 60000 ms timeout. Walk mode WithinSubtree stops at the first OID outside the subtree. The
    ''' providers, port default and address lookup follow Wert_aus_SNMPknotenV3.
    ''' </summary>
    Public Sub WalkV3(ByVal Knoten As String, ByVal ipaddr As String, ByVal user As String, SecureType As String, password As String, secure As String, Port As String)

        Dim timeout As Integer = 60000
        Dim mode = Messaging.WalkMode.WithinSubtree
        Dim maxRepetitions = 10

        Dim privacypassword As String = secure
        Dim authProvider As IAuthenticationProvider
        Dim objectId As ObjectIdentifier = New ObjectIdentifier(Knoten)
        Dim i_counter As Integer = 0

        If SecureType = "md5" Then
            authProvider = New MD5AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password))

        Else
            authProvider = New SHA1AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password))
        End If

        Dim privacyProvider As IPrivacyProvider

        If secure = "" Then
            privacyProvider = New Lextm.SharpSnmpLib.Security.DefaultPrivacyProvider(authProvider)
        Else
            privacyProvider = New DESPrivacyProvider(New Lextm.SharpSnmpLib.OctetString(privacypassword), authProvider)
        End If

        If Port = "" Then
            Port = "161"
        End If

        ' Clears the shared table before the lookup, so a failing DNS lookup leaves it empty with
        ' Walk_Counter unchanged.
        Do While i_counter < 1000000
            WALK_Value(i_counter, 0) = ""
            WALK_Value(i_counter, 1) = ""
            WALK_Value(i_counter, 2) = ""
            i_counter = i_counter + 1
        Loop

        i_counter = 0

        Dim ip As System.Net.IPAddress


        If Not System.Net.IPAddress.TryParse(ipaddr, ip) Then


            Dim addresses As System.Net.IPAddress() = Dns.GetHostAddresses(ipaddr)


            For Each address As System.Net.IPAddress In addresses

                If address.AddressFamily = Sockets.AddressFamily.InterNetwork Then

                    ip = address

                    Exit For

                End If

            Next


        End If


        Dim result As IList(Of Variable) = New List(Of Variable)
        Dim e As New IPEndPoint(ip, Port)

        ' A device that does not answer, or refuses the request, leaves the rows read so far.
        Try
            ' The discovery is made for a GetBulk request because BulkWalk sends GetBulk messages
            ' with the returned report.
            Dim report = Messenger.GetNextDiscovery(SnmpType.GetBulkRequestPdu).GetResponse(timeout, e)


            Messenger.BulkWalk(VersionCode.V3, e, New Lextm.SharpSnmpLib.OctetString(user), objectId, result, timeout, maxRepetitions, mode, privacyProvider, report)
        Catch ex As Exception
        End Try

        ' Each variable that BulkWalk collected becomes one table row, in the order the device
        ' returned them.
        For Each v As Variable In result

            WALK_Value(i_counter, 0) = v.Id.ToString
            WALK_Value(i_counter, 1) = v.Data.GetType.Name
            WALK_Value(i_counter, 2) = v.Data.ToString
            i_counter = i_counter + 1

        Next
        Walk_Counter = i_counter


    End Sub
    ''' <summary>
    ''' Maps an authentication name to a provider, ignoring case. "MD5" and "SHA" are accepted, and
    ''' any other name throws an ArgumentException naming the authentication parameter.
    ''' </summary>
    Private Function GetAuthenticationProviderByName(ByVal authentication As String, ByVal phrase As String) As IAuthenticationProvider

        If authentication.ToUpperInvariant() = "MD5" Then

            Return New MD5AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(phrase))

        ElseIf authentication.ToUpperInvariant() = "SHA" Then

            Return New SHA1AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(phrase))

        End If

        Throw New ArgumentException("unknown name", "authentication")

    End Function
End Class
