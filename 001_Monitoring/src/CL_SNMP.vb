' Reads SNMP sensor values from network devices, judges them against per-sensor thresholds, and
' shows the result in the sensor grid on Form1, sending alarm mail when a sensor turns to alarm.
' Sensor rows come from CL_DB_SNMP as a two-dimensional string table indexed by column number. One
' pass, snmp_aktualisieren_aktiv, queries each device and stores the reading. Another pass,
' snmp_auslesen_aktiv, works only on what the database returns; it colours the grid, updates the
' stored status and mails. The two walk methods fill the shared WALK_Value table and Walk_Counter
' for browsing a device's OID tree.
Imports SnmpSharpNet
Imports System.Threading

Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports SharpSnmpLib
Imports Lextm.SharpSnmpLib
Imports Lextm.SharpSnmpLib.Messaging
Imports Lextm.SharpSnmpLib.Security


Public Class CL_SNMP

    ''' <summary>
    ''' Walk result table, filled by WALK_SNMP and WalkV3. Column 0 holds the OID, column 1 the type
    ''' name and column 2 the value. Rows run from 0 to 1000000, and only rows below Walk_Counter
    ''' belong to the latest walk.
    ''' </summary>
    Public WALK_Value(1000000, 2) As String
    ''' <summary>
    ''' Number of rows the last walk wrote into WALK_Value. Both walk methods set it at their end.
    ''' </summary>
    Public Walk_Counter As Double


    ''' <summary>
    ''' For each sensor from the database, finds its grid row and picks the alarm or normal state
    ''' from the comparison mode in column 7 and the threshold in column 8. It writes a changed
    ''' status back, mails on a new alarm, and refreshes the value, time and status cells.
    ''' </summary>
    Sub snmp_auslesen_aktiv()

        Dim SNMP_DB As New CL_DB_SNMP
        Dim Db_Counter As Integer = 0
        ' Taken once before the loops, so rows added to the grid during the pass are not visited.
        Dim Dgv_Counter As Integer = Form1.dgv_sensor.Rows.Count
        Dim Dgv_Counter2 As Integer = 0

        Dim Value_String As String = ""
        Dim Value_String_Dgv As String = ""

        Dim Mail_auslösen As Boolean = False
        Dim mail As New CL_Mail
        Dim mail_text As String = ""

        ' Fills SNMP_DB.SNMP and SNMP_DB.SNMP_Counter, which the outer loop walks. Column 0 is the
        ' sensor id used as the key everywhere below.
        SNMP_DB.SNMP_Senosr_Auslesen()

        Do While Db_Counter < SNMP_DB.SNMP_Counter

            ' Loads aktiv_status and SNMP_Aktiv for this sensor id. SNMP_Aktiv(2) is the last
            ' reading and SNMP_Aktiv(3) its time, as used for the grid and the mail placeholders.
            SNMP_DB.Sensor_aktiv_Service_auslesen(SNMP_DB.SNMP(Db_Counter, 0))

            Dgv_Counter2 = 0

            Do While Dgv_Counter2 < Dgv_Counter

                ' Grid rows are keyed by "snmp" followed by the sensor id, so sensor id 7 matches
                ' a row whose first cell is "snmp7". Every matching row is handled, not just the
                ' first.
                If Form1.dgv_sensor.Item(0, Dgv_Counter2).Value = "snmp" & SNMP_DB.SNMP(Db_Counter, 0) Then

                    Mail_auslösen = False

                    ' When the sensor is not active, its grid row is left exactly as it was.
                    If SNMP_DB.aktiv_status = True Then

                        ' "Is" compares the strings exactly, and any difference from the expected
                        ' text is an alarm. For example, with threshold "up", a reading "down"
                        ' raises the alarm.
                        If SNMP_DB.SNMP(Db_Counter, 7) = "Is" Then
                            If SNMP_DB.SNMP_Aktiv(2) = SNMP_DB.SNMP(Db_Counter, 8) Then

                                Value_String_Dgv = SNMP_DB.SNMP_Aktiv(2)
                                Mail_auslösen = False

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Green
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Green

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.Green
                            Else
                                Value_String_Dgv = "ALARM - mail send - please reactivate after correcting the error"
                                Mail_auslösen = True

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Red
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Red

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            End If
                        End If

                        ' "Is Not" is the inverse: the alarm fires when the reading equals the
                        ' text in column 8.
                        If SNMP_DB.SNMP(Db_Counter, 7) = "Is Not" Then
                            If SNMP_DB.SNMP_Aktiv(2) = SNMP_DB.SNMP(Db_Counter, 8) Then
                                Value_String_Dgv = "ALARM - mail send - please reactivate after correcting the error"
                                Mail_auslösen = True

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Red
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Red

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            Else
                                Value_String_Dgv = SNMP_DB.SNMP_Aktiv(2)
                                Mail_auslösen = False

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Green
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Green

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.LightGreen
                            End If
                        End If

                        ' Both sides go through Text_entfernen, so units and decimal commas are
                        ' dropped before comparing. For example, a reading "18,5 C" against
                        ' threshold "20" compares 18.5 < 20 and alarms.
                        If SNMP_DB.SNMP(Db_Counter, 7) = "Lower Than" Then
                            If Text_entfernen(SNMP_DB.SNMP_Aktiv(2)) < Text_entfernen(SNMP_DB.SNMP(Db_Counter, 8)) Then
                                Value_String_Dgv = "ALARM - mail send - please reactivate after correcting the error"
                                Mail_auslösen = True

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Red
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Red

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            Else
                                Value_String_Dgv = SNMP_DB.SNMP_Aktiv(2)
                                Mail_auslösen = False

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Green
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Green

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.LightGreen
                            End If
                        End If

                        ' For example, a reading "85 %" against threshold "80" gives 85 > 80,
                        ' which alarms. A reading equal to the threshold stays normal.
                        If SNMP_DB.SNMP(Db_Counter, 7) = "Higher Than" Then
                            If Text_entfernen(SNMP_DB.SNMP_Aktiv(2)) > Text_entfernen(SNMP_DB.SNMP(Db_Counter, 8)) Then
                                Value_String_Dgv = "ALARM - mail send - please reactivate after correcting the error"
                                Mail_auslösen = True

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Red
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Red

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.FromArgb(245, 21, 24)
                            Else
                                Value_String_Dgv = SNMP_DB.SNMP_Aktiv(2)
                                Mail_auslösen = False

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(5).Style.ForeColor = Color.Green
                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Green

                                Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(1).Style.BackColor = Color.LightGreen
                            End If
                        End If

                        ' A status already stored as an alarm keeps the status cell red, even when
                        ' the current reading is back in range.
                        If SNMP_DB.SNMP_Status_Auslesen(SNMP_DB.SNMP(Db_Counter, 0)).Contains("ALARM") Then
                            Form1.dgv_sensor.Rows(Dgv_Counter2).Cells(8).Style.ForeColor = Color.Red
                        End If


                        ' The status is written only when it changes and the stored status is not
                        ' already an alarm. This latches an alarm: later passes leave it alone, so
                        ' each alarm sends one mail until something outside this method replaces
                        ' the stored status.
                        If SNMP_DB.SNMP_Status_Auslesen(SNMP_DB.SNMP(Db_Counter, 0)) <> Value_String_Dgv And SNMP_DB.SNMP_Status_Auslesen(SNMP_DB.SNMP(Db_Counter, 0)).Contains("ALARM") = False Then

                            SNMP_DB.SNMP_Status_Update(SNMP_DB.SNMP(Db_Counter, 0), Value_String_Dgv)

                            If Mail_auslösen Then

                                ' Global templates are read only when a mail is actually due.
                                Dim settings As New CL_DB_Settings
                                Dim subject As String = ""
                                settings.Mail_subject_auslesen()
                                settings.Mail_body_auslesen()

                                ' Per-sensor subject and body take priority. The sensor id must
                                ' convert to Integer here.
                                subject = SNMP_DB.Get_Mail_Subject(CInt(SNMP_DB.SNMP(Db_Counter, 0)))
                                mail_text = SNMP_DB.Get_Mail_Body(CInt(SNMP_DB.SNMP(Db_Counter, 0)))

                                ' An empty per-sensor template falls back to the global SNMP
                                ' template from the settings.
                                If subject = "" Then subject = settings.mail_subject_snmp
                                If mail_text = "" Then mail_text = settings.mail_body_snmp

                                ' Placeholders are plain text replacements. $snmpvalue gets the
                                ' raw reading, not the alarm text shown in the grid, and
                                ' $snmpalarm gets the threshold.
                                mail_text = Replace(mail_text, "$computername", My.Computer.Name)
                                mail_text = Replace(mail_text, "$snmptime", SNMP_DB.SNMP_Aktiv(3))
                                mail_text = Replace(mail_text, "$snmpip", SNMP_DB.SNMP(Db_Counter, 1))
                                mail_text = Replace(mail_text, "$snmpoid", SNMP_DB.SNMP(Db_Counter, 5))
                                mail_text = Replace(mail_text, "$snmpdesc", SNMP_DB.SNMP(Db_Counter, 6))

                                mail_text = Replace(mail_text, "$snmpvalue", SNMP_DB.SNMP_Aktiv(2))
                                mail_text = Replace(mail_text, "$snmpalarm", SNMP_DB.SNMP(Db_Counter, 8))
                                mail_text = Replace(mail_text, "$snmpcompare", SNMP_DB.SNMP(Db_Counter, 7))


                                subject = Replace(subject, "$computername", My.Computer.Name)
                                subject = Replace(subject, "$snmptime", SNMP_DB.SNMP_Aktiv(3))
                                subject = Replace(subject, "$snmpip", SNMP_DB.SNMP(Db_Counter, 1))
                                subject = Replace(subject, "$snmpoid", SNMP_DB.SNMP(Db_Counter, 5))
                                subject = Replace(subject, "$snmpdesc", SNMP_DB.SNMP(Db_Counter, 6))

                                subject = Replace(subject, "$snmpvalue", SNMP_DB.SNMP_Aktiv(2))
                                subject = Replace(subject, "$snmpalarm", SNMP_DB.SNMP(Db_Counter, 8))
                                subject = Replace(subject, "$snmpcompare", SNMP_DB.SNMP(Db_Counter, 7))


                                ' Recipients are loaded into MailTo and MailTo_Counter just before
                                ' sending, and SMTP_Mail_Send reads both. With mail disabled for
                                ' the sensor, the status still changes but nothing is sent.
                                If SNMP_DB.Mail_aktiv(SNMP_DB.SNMP(Db_Counter, 0)) Then
                                    SNMP_DB.Get_All_Mail_To(SNMP_DB.SNMP(Db_Counter, 0))
                                    mail.SMTP_Mail_Send(subject, mail_text, "", True, SNMP_DB.MailTo, SNMP_DB.MailTo_Counter)
                                End If

                            End If
                        End If

                        ' The status is read again after any update, so the cell shows what is
                        ' stored. This can be an older alarm text rather than Value_String_Dgv.
                        Form1.dgv_sensor.Item(8, Dgv_Counter2).Value = SNMP_DB.SNMP_Status_Auslesen(SNMP_DB.SNMP(Db_Counter, 0))
                        Form1.dgv_sensor.Item(5, Dgv_Counter2).Value = SNMP_DB.SNMP_Aktiv(2)
                        Form1.dgv_sensor.Item(7, Dgv_Counter2).Value = SNMP_DB.SNMP_Aktiv(3)

                    End If
                End If
                Dgv_Counter2 += 1
            Loop
            Db_Counter += 1
        Loop



    End Sub

    ''' <summary>
    ''' Keeps only digits, '-' and '.' after turning ',' into '.'. The filtered string is read
    ''' with Val, whatever the current culture. Example: "23.5 C" and "23,5 C" both give 23.5.
    ''' Nothing, or text without any kept character, returns 0.
    ''' </summary>
    Public Function Text_entfernen(Text As String) As Double

        ' Result when nothing usable is found.
        Text_entfernen = 0

        ' Runs before the filter, so a decimal comma survives as a '.' that the filter keeps.
        Text = Replace(Text, ",", ".")


        Dim erlaubte_zeichen As String = "1234567890-."
        Dim quelltext As String = Text
        Dim ziel_string_Builder As New System.Text.StringBuilder

        ' In VB an empty string compares equal to Nothing, so "" also skips the loop and returns
        ' 0.
        If Text <> Nothing Then

            Dim index As Integer

            For index = 0 To quelltext.Length - 1 Step 1
                ' InStr gives 0 for a character not in the allowed set, and Nothing as an Integer
                ' is 0, so only allowed characters are appended.
                If InStr(erlaubte_zeichen, quelltext.Substring(index, 1)) <> Nothing Then
                    ziel_string_Builder.Append(quelltext.Substring(index, 1))
                End If
            Next
            If ziel_string_Builder.ToString <> "" Then
                ' Val reads the longest numeric prefix. For example, "1.2.3" gives 1.2 and "5-3"
                ' gives 5.
                Text_entfernen = Val(ziel_string_Builder.ToString)
            End If

        End If

    End Function


    ''' <summary>
    ''' Queries every sensor once and stores the reading through Sensor_SNMP_Data_eintragen, picking
    ''' the v3 path or the community path from the version in column 4.
    ''' </summary>
    Sub snmp_aktualisieren_aktiv()

        Dim SNMP_DB As New CL_DB_SNMP
        Dim Db_Counter As Integer = 0
        Dim Value_String As String = ""

        SNMP_DB.SNMP_Senosr_Auslesen()

        Do While Db_Counter < SNMP_DB.SNMP_Counter

            ' Column use shown by these calls: 1 address, 2 port, 3 community, 4 version, 5 OID, 9
            ' user, 10 password, 11 privacy phrase, 12 authentication type. Column 12 is
            ' lowercased because the v3 method compares it with "md5".
            If SNMP_DB.SNMP(Db_Counter, 4) = "Version 3" Then
                Value_String = Wert_aus_SNMPknotenV3(SNMP_DB.SNMP(Db_Counter, 5), SNMP_DB.SNMP(Db_Counter, 1), SNMP_DB.SNMP(Db_Counter, 9), LCase(SNMP_DB.SNMP(Db_Counter, 12)), SNMP_DB.SNMP(Db_Counter, 10), SNMP_DB.SNMP(Db_Counter, 11), SNMP_DB.SNMP(Db_Counter, 2))
            Else
                Value_String = Wert_aus_SNMPknoten(SNMP_DB.SNMP(Db_Counter, 5), SNMP_DB.SNMP(Db_Counter, 1), SNMP_DB.SNMP(Db_Counter, 3), SNMP_DB.SNMP(Db_Counter, 4), SNMP_DB.SNMP(Db_Counter, 2))
            End If


            ' Stored even when the query returned "", which is what both query methods give when
            ' no value arrives.
            SNMP_DB.Sensor_SNMP_Data_eintragen(SNMP_DB.SNMP(Db_Counter, 0), Value_String)

            Db_Counter = Db_Counter + 1
        Loop

    End Sub

    ''' <summary>
    ''' Accepts only dotted IPv4 text with four numeric parts of at most three characters. The first
    ''' part must be 10 to 255 and the others 0 to 255.
    ''' </summary>
    Function IP_Check(IP As String) As Boolean

        IP_Check = False

        Dim ip_parts() As String

        If IP.Length > 0 Then
            ip_parts = IP.Split(CChar("."))

            If ip_parts.Length = 4 Then
                IP_Check = True
                Dim i As Integer = 0
                While i < 4
                    If Not IsNumeric(ip_parts(i)) OrElse ip_parts(i).Length > 3 Then
                        IP_Check = False
                        Exit Function
                    Else
                        Dim num As Integer = Integer.Parse(ip_parts(i))
                        If i = 0 Then
                            If (num < 10) Or (num > 255) Then
                                IP_Check = False
                                Exit Function
                            End If
                        Else
                            If (num < 0) Or (num > 255) Then
                                IP_Check = False
                                Exit Function
                            End If
                        End If
                    End If
                    i += 1
                End While
            End If
        End If

    End Function

    Function OID_Check(OID As String) As Boolean

        OID_Check = False

        Dim oid_parts() As String

        If OID.Length > 0 Then
            oid_parts = OID.Split(CChar("."))

            ' A text without a dot, such as "1", gives one part and returns False.
            If oid_parts.Length > 1 Then
                OID_Check = True
                ' Starts at index 1, so the first part is never checked. For example, ".1.3.6.1",
                ' with an empty first part, passes.
                For i2 As Integer = 1 To oid_parts.Length - 1
                    If Not IsNumeric(oid_parts(i2)) Then
                        OID_Check = False
                        Exit For
                    Else
                        Dim num As Integer = Integer.Parse(oid_parts(i2))
                    End If
                Next
            End If
        End If

    End Function


    ''' <summary>
    ''' Walks the subtree under oid with SnmpSharpNet's SimpleSnmp using a community string, and
    ''' writes OID, type and value into WALK_Value.
    ''' </summary>
    Sub WALK_SNMP(ip As String, oid As String, community As String, SNMP_Version As String, Port As String)

        Dim val_ipaddr = ip

        ' An empty community is treated as "public".
        If community = "" Then community = "public"

        Dim result As Dictionary(Of Oid, AsnType)
        Dim counter As Double = 0

        ' An empty port means 161; any other text must convert to Integer.
        Dim snmp = New SimpleSnmp(val_ipaddr, If(Port = "", 161, CInt(Port)), community)
        ' On an invalid target the method returns before clearing, so WALK_Value and Walk_Counter
        ' still hold the previous walk.
        If Not snmp.Valid Then
            Exit Sub
        End If

        ' Blanks rows 0 to 999999 before every walk, so a shorter walk leaves no stale rows
        ' behind.
        Do While counter < 1000000
            WALK_Value(counter, 0) = ""
            WALK_Value(counter, 1) = ""
            WALK_Value(counter, 2) = ""
            counter += 1
        Loop

        counter = 0

        ' Only these three exact strings select a version. Any other text leaves result as
        ' Nothing, and the walk ends with Walk_Counter 0.
        If SNMP_Version = "Version 1" Then result = snmp.Walk(SnmpVersion.Ver1, oid)
        If SNMP_Version = "Version 2" Then result = snmp.Walk(SnmpVersion.Ver2, oid)
        If SNMP_Version = "Version 3" Then result = snmp.Walk(SnmpVersion.Ver3, oid)


        If result IsNot Nothing Then
            For Each pair As KeyValuePair(Of Oid, AsnType) In result
                WALK_Value(counter, 0) = pair.Key.ToString()
                ' Column 1 gets the SNMP type name from SnmpSharpNet's constants.
                WALK_Value(counter, 1) = SnmpConstants.GetTypeName(pair.Value.Type)
                WALK_Value(counter, 2) = pair.Value.ToString()
                counter += 1
            Next
        Else
        End If

        Walk_Counter = counter

    End Sub

    ''' <summary>
    ''' Reads one OID over SNMP v1, v2 or v3 with a community string. It returns the value as text,
    ''' or "" when there is no response or the version text is not recognised.
    ''' </summary>
    Function Wert_aus_SNMPknoten(Knoten As String, ipaddr As String, community As String, SNMP_Version As String, Port As String) As String

        Dim result As Dictionary(Of Oid, AsnType)
        Dim oidlist = New String(0) {}

        oidlist(0) = Knoten

        Wert_aus_SNMPknoten = ""

        If community = "" Then community = "public"
        ' Defaults match WALK_SNMP: community "public" and port 161.
        If Port = "" Then Port = "161"

        Dim v As New SimpleSnmp
        v = New SimpleSnmp(ipaddr, CInt(Port), community)

        If SNMP_Version = "Version 1" Then result = v.Get(SnmpVersion.Ver1, oidlist)
        If SNMP_Version = "Version 2" Then result = v.Get(SnmpVersion.Ver2, oidlist)
        If SNMP_Version = "Version 3" Then result = v.Get(SnmpVersion.Ver3, oidlist)

        ' With a single OID requested, the loop runs at most once, and any later pair would
        ' overwrite the earlier one.
        If result IsNot Nothing Then
            For Each pair As KeyValuePair(Of Oid, AsnType) In result
                Wert_aus_SNMPknoten = pair.Value.ToString()
            Next
        End If

    End Function

    ''' <summary>
    ''' Reads one OID over SNMPv3 with user-based security using Lextm.SharpSnmpLib. It returns the
    ''' value text, or "" when the request fails.
    ''' </summary>
    Function Wert_aus_SNMPknotenV3(Knoten As String, ipaddr As String, user As String, SecureType As String, password As String, secure As String, port As String) As String

        ' Despite the name, this is the timeout in milliseconds passed to both GetResponse calls.
        Dim console As Integer = 1000

        Wert_aus_SNMPknotenV3 = ""
        Dim privacy As String = secure

        Dim AuthenticationDigest As Lextm.SharpSnmpLib.Security.IAuthenticationProvider


        ' Only the exact lowercase "md5" selects MD5; every other value, including "", uses SHA-1.
        ' The caller lowercases column 12 for this reason.
        If SecureType = "md5" Then
            AuthenticationDigest = (New Lextm.SharpSnmpLib.Security.MD5AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password)))
        Else
            AuthenticationDigest = (New Lextm.SharpSnmpLib.Security.SHA1AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password)))
        End If

        If port = "" Then port = "161"

        Dim PrivacyDigest As Lextm.SharpSnmpLib.Security.IPrivacyProvider

        ' With no privacy phrase, DefaultPrivacyProvider sends authenticated but unencrypted
        ' messages. Otherwise DES is used, keyed from the phrase.
        If secure = "" Then
            PrivacyDigest = New Lextm.SharpSnmpLib.Security.DefaultPrivacyProvider(AuthenticationDigest)
        Else
            PrivacyDigest = New Lextm.SharpSnmpLib.Security.DESPrivacyProvider(New Lextm.SharpSnmpLib.OctetString(privacy), AuthenticationDigest)
        End If

        Dim ip As System.Net.IPAddress
        ' A host name is resolved through DNS, and the first IPv4 address is taken. Addresses of
        ' other families are skipped.
        Dim ipOK As Boolean = System.Net.IPAddress.TryParse(ipaddr, ip)
        If Not ipOK Then
            Dim ips As System.Net.IPAddress() = Dns.GetHostAddresses(ipaddr)
            For Each i As System.Net.IPAddress In ips
                If i.AddressFamily <> AddressFamily.InterNetwork Then
                    Continue For
                End If
                ip = i
                Exit For
            Next
        End If

        Dim receiver As IPEndPoint = New IPEndPoint(ip, CInt(port))

        ' SNMPv3 discovery must come first. The report it returns carries the engine data the
        ' following GetRequest needs. The timeout is 1000 ms; a device that does not answer in
        ' time, or refuses the request, gives "", as Wert_aus_SNMPknoten does.
        Try
            Dim report As ReportMessage = Messenger.GetNextDiscovery(SnmpType.GetRequestPdu).GetResponse(console, receiver)

            ' The discovery report is passed in so the request carries the engine data needed for
            ' v3 authentication.
            Dim getRequest As New GetRequestMessage(VersionCode.V3, Messenger.NextMessageId, Messenger.NextRequestId, New Lextm.SharpSnmpLib.OctetString(user), New Variable() {New Variable(New ObjectIdentifier(Knoten))}, PrivacyDigest, Messenger.MaxMessageSize, report)
            Dim response As ISnmpMessage = getRequest.GetResponse(console, receiver)


            ' Only the last variable's data is returned. With one OID requested, that is its
            ' value.
            For Each v As Variable In response.Pdu.Variables
                Wert_aus_SNMPknotenV3 = v.Data.ToString()
            Next
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Walks the subtree under Knoten over SNMPv3 with GetBulk requests, using the same
    ''' authentication and privacy choices as Wert_aus_SNMPknotenV3. It fills WALK_Value and
    ''' Walk_Counter.
    ''' </summary>
    Sub WalkV3(Knoten As String, ipaddr As String, user As String, SecureType As String, password As String, secure As String, Port As String)

        ' Ten is the repetition count per GetBulk request.
        Dim timeout As Integer = 60000
        ' The walk stops once an OID leaves the root subtree.
        Dim mode As WalkMode = WalkMode.WithinSubtree
        Dim bulk As Integer = 10
        Dim oid As String = ""
        Dim privacy As String = secure
        Dim community As String = "public"

        Dim AuthenticationDigest As Lextm.SharpSnmpLib.Security.IAuthenticationProvider
        Dim rootOid = New ObjectIdentifier(Knoten)

        Dim counter As Integer = 0

        If SecureType = "md5" Then
            AuthenticationDigest = (New Lextm.SharpSnmpLib.Security.MD5AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password)))
        Else
            AuthenticationDigest = (New Lextm.SharpSnmpLib.Security.SHA1AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(password)))
        End If

        Dim PrivacyDigest As Lextm.SharpSnmpLib.Security.IPrivacyProvider

        If secure = "" Then
            PrivacyDigest = New Lextm.SharpSnmpLib.Security.DefaultPrivacyProvider(AuthenticationDigest)
        Else
            PrivacyDigest = New Lextm.SharpSnmpLib.Security.DESPrivacyProvider(New Lextm.SharpSnmpLib.OctetString(privacy), AuthenticationDigest)
        End If

        If Port = "" Then Port = "161"

        ' Same clearing as in WALK_SNMP, but here it runs before address resolution and the walk
        ' itself.
        Do While counter < 1000000
            WALK_Value(counter, 0) = ""
            WALK_Value(counter, 1) = ""
            WALK_Value(counter, 2) = ""
            counter += 1
        Loop

        counter = 0

        Dim ip As System.Net.IPAddress
        Dim ipOK As Boolean = System.Net.IPAddress.TryParse(ipaddr, ip)

        If Not ipOK Then
            Dim ips As System.Net.IPAddress() = Dns.GetHostAddresses(ipaddr)
            For Each i As System.Net.IPAddress In ips
                If i.AddressFamily <> AddressFamily.InterNetwork Then
                    Continue For
                End If
                ip = i
                Exit For
            Next
        End If


        ' BulkWalk adds to this list as it goes, so an exception keeps the variables received so
        ' far, and the loop below still copies them.
        Dim result As IList(Of Variable) = New List(Of Variable)()
        Dim receiver As IPEndPoint = New IPEndPoint(ip, CInt(Port))

        ' Discovery uses the GetBulk PDU type to match the bulk walk that follows. The 60000 ms
        ' timeout applies to both steps. A device that does not answer, or refuses the request,
        ' leaves the rows read so far.
        Try
            Dim report As ReportMessage = Messenger.GetNextDiscovery(SnmpType.GetBulkRequestPdu).GetResponse(timeout, receiver)
            Messenger.BulkWalk(VersionCode.V3, receiver, New Lextm.SharpSnmpLib.OctetString(user), rootOid, result, timeout, bulk, mode, PrivacyDigest, report)
        Catch ex As Exception
        End Try

        For Each v As Variable In result
            WALK_Value(counter, 0) = v.Id.ToString()
            ' Column 1 here is the .NET class name of the data, not the SNMP type name that
            ' WALK_SNMP writes. Code reading this column sees different formats depending on which
            ' walk ran.
            WALK_Value(counter, 1) = v.Data.GetType().Name
            WALK_Value(counter, 2) = v.Data.ToString()
            counter += 1
        Next

        Walk_Counter = counter


    End Sub


    ''' <summary>
    ''' Maps "MD5" or "SHA" in any letter case to the matching provider, keyed by the phrase. Any
    ''' other name throws ArgumentException.
    ''' </summary>
    Private Function GetAuthenticationProviderByName(authentication As String, phrase As String) As IAuthenticationProvider
        If authentication.ToUpperInvariant() = "MD5" Then
            Return New MD5AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(phrase))
        End If


        If authentication.ToUpperInvariant() = "SHA" Then
            Return New SHA1AuthenticationProvider(New Lextm.SharpSnmpLib.OctetString(phrase))
        End If

        Throw New ArgumentException("unknown name", "authentication")
    End Function

End Class
