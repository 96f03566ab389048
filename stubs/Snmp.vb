' Stand-in for SnmpSharpNet and Lextm.SharpSnmpLib (not served here): the members CL_SNMP calls, speaking
' SNMP over UDP (RFC 1157/3416 BER messages; v1/v2c get and walk; v3 USM per RFC 3414: discovery,
' HMAC-MD5-96/HMAC-SHA-96 with localised keys, DES-CBC privacy).
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.Lextm.SharpSnmpLib
    Public Enum VersionCode
        V1 = 0
        V2 = 1
        V3 = 3
    End Enum

    Public Enum SnmpType As Byte
        GetRequestPdu = &HA0
        GetNextRequestPdu = &HA1
        GetBulkRequestPdu = &HA5
    End Enum

    ''' <summary>A decoded value: its BER tag and content octets.</summary>
    Public Class SnmpData
        Friend Tag As Byte
        Friend Raw As Byte()
        Public Overrides Function ToString() As String
            Return Ber.Show(Tag, Raw)
        End Function
        Friend Shared Function Make(tag As Byte, raw As Byte()) As SnmpData
            Dim d As SnmpData
            Select Case tag
                Case 2 : d = New Integer32
                Case 4 : d = New OctetString
                Case 5 : d = New Null
                Case 6 : d = New ObjectIdentifier
                Case &H40 : d = New IP
                Case &H41 : d = New Counter32
                Case &H42 : d = New Gauge32
                Case &H43 : d = New TimeTicks
                Case &H46 : d = New Counter64
                Case &H80 : d = New NoSuchObject
                Case &H81 : d = New NoSuchInstance
                Case &H82 : d = New EndOfMibView
                Case Else : d = New Opaque
            End Select
            d.Tag = tag : d.Raw = raw
            Return d
        End Function
    End Class
    Public Class OctetString : Inherits SnmpData
        Friend Sub New()
        End Sub
        Public Sub New(text As String)
            Tag = 4 : Raw = Encoding.UTF8.GetBytes(text)
        End Sub
    End Class
    Public Class ObjectIdentifier : Inherits SnmpData
        Friend Sub New()
        End Sub
        Public Sub New(text As String)
            Tag = 6 : Raw = Ber.OidBytes(text)
        End Sub
    End Class
    Public Class Integer32 : Inherits SnmpData : End Class
    Public Class Null : Inherits SnmpData : End Class
    Public Class IP : Inherits SnmpData : End Class
    Public Class Counter32 : Inherits SnmpData : End Class
    Public Class Gauge32 : Inherits SnmpData : End Class
    Public Class TimeTicks : Inherits SnmpData : End Class
    Public Class Counter64 : Inherits SnmpData : End Class
    Public Class Opaque : Inherits SnmpData : End Class
    Public Class NoSuchObject : Inherits SnmpData : End Class
    Public Class NoSuchInstance : Inherits SnmpData : End Class
    Public Class EndOfMibView : Inherits SnmpData : End Class

    Public Class Variable
        Public ReadOnly Property Id As ObjectIdentifier
        Public ReadOnly Property Data As SnmpData
        Public Sub New(id As ObjectIdentifier)
            Me.New(id, SnmpData.Make(5, {}))
        End Sub
        Friend Sub New(id As ObjectIdentifier, data As SnmpData)
            _Id = id : _Data = data
        End Sub
    End Class

    ''' <summary>BER encoding and decoding, value display, UDP exchange and v1/v2c requests.</summary>
    Friend Class Ber
        Friend Class Node
            Friend Tag As Byte, Raw As Byte(), Items As List(Of Node)
        End Class

        Friend Shared Function Tlv(tag As Byte, ParamArray parts As Byte()()) As Byte()
            Dim body = parts.SelectMany(Function(p) p).ToArray()
            Dim len As New List(Of Byte)
            Dim n = body.Length
            Do : len.Insert(0, CByte(n And 255)) : n >>= 8 : Loop While n > 0
            If body.Length > 127 Then len.Insert(0, CByte(&H80 Or len.Count)) Else len = New List(Of Byte) From {CByte(body.Length)}
            Return {tag}.Concat(len).Concat(body).ToArray()
        End Function
        Friend Shared Function Int(v As Long) As Byte()
            Dim b As New List(Of Byte)
            Do
                b.Insert(0, CByte(v And 255)) : v >>= 8
            Loop Until (v = 0 AndAlso b(0) < 128) OrElse (v = -1 AndAlso b(0) >= 128)
            Return Tlv(2, b.ToArray())
        End Function
        Friend Shared Function Str(b As Byte()) As Byte()
            Return Tlv(4, b)
        End Function
        Friend Shared Function OidBytes(text As String) As Byte()
            Dim ids = text.Split({"."c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) ULong.Parse(s)).ToList()
            If ids.Count < 2 Then ids.Add(0)
            ids(1) += ids(0) * 40 : ids.RemoveAt(0)
            Dim r As New List(Of Byte)
            For Each id In ids
                Dim part As New List(Of Byte) From {CByte(id And 127)}
                id >>= 7
                While id > 0 : part.Insert(0, CByte(&H80 Or (id And 127))) : id >>= 7 : End While
                r.AddRange(part)
            Next
            Return r.ToArray()
        End Function
        Friend Shared Function OidText(raw As Byte()) As String
            Dim ids As New List(Of ULong)
            Dim v As ULong = 0
            For Each b In raw
                v = (v << 7) Or (b And 127UL)
                If b < 128 Then ids.Add(v) : v = 0
            Next
            If ids.Count = 0 Then Return ""
            Dim first = Math.Min(ids(0) \ 40, 2)
            ids.Insert(1, ids(0) - first * 40) : ids(0) = first
            Return String.Join(".", ids)
        End Function
        Friend Shared Function ToLong(raw As Byte()) As Long
            Dim v As Long = If(raw.Length > 0 AndAlso raw(0) >= 128, -1, 0)
            For Each b In raw : v = (v << 8) Or b : Next
            Return v
        End Function
        Friend Shared Function ToULong(raw As Byte()) As ULong
            Dim v As ULong = 0
            For Each b In raw : v = (v << 8) Or b : Next
            Return v
        End Function
        Friend Shared Function Show(tag As Byte, raw As Byte()) As String
            Select Case tag
                Case 2 : Return ToLong(raw).ToString()
                Case 4
                    If raw.All(Function(b) b >= 32 OrElse b = 9 OrElse b = 10 OrElse b = 13) Then Return Encoding.UTF8.GetString(raw)
                    Return BitConverter.ToString(raw).Replace("-", " ")
                Case 5 : Return "Null"
                Case 6 : Return OidText(raw)
                Case &H40 : Return String.Join(".", raw)
                Case &H41, &H42, &H46 : Return ToULong(raw).ToString()
                Case &H43
                    Dim t = TimeSpan.FromMilliseconds(ToULong(raw) * 10.0)
                    Return String.Format("{0}d {1}h {2}m {3}s {4}ms", t.Days, t.Hours, t.Minutes, t.Seconds, t.Milliseconds)
                Case &H80 : Return "NoSuchObject"
                Case &H81 : Return "NoSuchInstance"
                Case &H82 : Return "EndOfMibView"
            End Select
            Return BitConverter.ToString(raw).Replace("-", " ")
        End Function

        Friend Shared Function Parse(b As Byte(), Optional pos As Integer = 0, Optional last As Integer = -1) As List(Of Node)
            Dim r As New List(Of Node)
            If last < 0 Then last = b.Length
            While pos + 2 <= last
                Dim n As New Node With {.Tag = b(pos)}
                Dim len As Integer = b(pos + 1) : pos += 2
                If len > 127 Then
                    Dim k = len And 127 : len = 0
                    For i = 1 To k : len = len * 256 + b(pos) : pos += 1 : Next
                End If
                If pos + len > last Then Exit While
                n.Raw = New Byte(len - 1) {} : Array.Copy(b, pos, n.Raw, 0, len) : pos += len
                If (n.Tag And &H20) <> 0 Then n.Items = Parse(n.Raw)
                r.Add(n)
            End While
            Return r
        End Function

        Friend Shared Function Pdu(tag As Byte, requestId As Integer, a As Integer, b As Integer, oids As IEnumerable(Of String)) As Byte()
            Dim binds = oids.Select(Function(o) Tlv(&H30, Tlv(6, OidBytes(o)), {5, 0})).ToArray()
            Return Tlv(tag, Int(requestId), Int(a), Int(b), Tlv(&H30, binds))
        End Function

        Friend Shared Function Exchange(receiver As IPEndPoint, message As Byte(), timeout As Integer) As Byte()
            Using s As New Socket(receiver.AddressFamily, SocketType.Dgram, ProtocolType.Udp)
                s.ReceiveTimeout = timeout
                s.SendTo(message, receiver)
                Dim buf(65535) As Byte
                Try
                    Dim n = s.Receive(buf)
                    Array.Resize(buf, n)
                    Return buf
                Catch ex As SocketException
                    Throw New TimeoutException("no SNMP response from " & receiver.ToString())
                End Try
            End Using
        End Function

        ''' <summary>One v1/v2c request (community security); returns the response PDU.</summary>
        Friend Shared Function Community(receiver As IPEndPoint, version As Integer, name As String, tag As Byte, maxRepetitions As Integer, oids As IEnumerable(Of String), timeout As Integer) As Messaging.SnmpPdu
            Dim msg = Tlv(&H30, Int(version), Str(Encoding.UTF8.GetBytes(name)), Pdu(tag, Messaging.Messenger.NextRequestId, 0, maxRepetitions, oids))
            Return New Messaging.SnmpPdu(Parse(Exchange(receiver, msg, timeout))(0).Items(2))
        End Function
    End Class
End Namespace

Namespace Global.Lextm.SharpSnmpLib.Security
    Public Interface IAuthenticationProvider
        ReadOnly Property Algorithm As String
        ReadOnly Property Phrase As Byte()
    End Interface
    Public Class MD5AuthenticationProvider : Implements IAuthenticationProvider
        Public ReadOnly Property Algorithm As String = "MD5" Implements IAuthenticationProvider.Algorithm
        Public ReadOnly Property Phrase As Byte() Implements IAuthenticationProvider.Phrase
        Public Sub New(phrase As OctetString)
            _Phrase = phrase.Raw
        End Sub
    End Class
    Public Class SHA1AuthenticationProvider : Implements IAuthenticationProvider
        Public ReadOnly Property Algorithm As String = "SHA1" Implements IAuthenticationProvider.Algorithm
        Public ReadOnly Property Phrase As Byte() Implements IAuthenticationProvider.Phrase
        Public Sub New(phrase As OctetString)
            _Phrase = phrase.Raw
        End Sub
    End Class

    Public Interface IPrivacyProvider
        ReadOnly Property AuthenticationProvider As IAuthenticationProvider
        ReadOnly Property Phrase As Byte()
    End Interface
    ''' <summary>No privacy (authNoPriv, or noAuthNoPriv when the authentication phrase is empty).</summary>
    Public Class DefaultPrivacyProvider : Implements IPrivacyProvider
        Public ReadOnly Property AuthenticationProvider As IAuthenticationProvider Implements IPrivacyProvider.AuthenticationProvider
        Public ReadOnly Property Phrase As Byte() = Nothing Implements IPrivacyProvider.Phrase
        Public Sub New(auth As IAuthenticationProvider)
            _AuthenticationProvider = auth
        End Sub
    End Class
    Public Class DESPrivacyProvider : Implements IPrivacyProvider
        Public ReadOnly Property AuthenticationProvider As IAuthenticationProvider Implements IPrivacyProvider.AuthenticationProvider
        Public ReadOnly Property Phrase As Byte() Implements IPrivacyProvider.Phrase
        Public Sub New(phrase As OctetString, auth As IAuthenticationProvider)
            _Phrase = phrase.Raw : _AuthenticationProvider = auth
        End Sub
    End Class

    ''' <summary>RFC 3414 key handling: password to localised key (A.2), HMAC-96, DES-CBC (8.1).</summary>
    Friend Class Usm
        Private Shared salt As Integer = New Random().Next()
        Friend Shared Function LocalKey(algorithm As String, phrase As Byte(), engineId As Byte()) As Byte()
            Using h = HashAlgorithm.Create(algorithm)
                Dim buf(1048575) As Byte
                For i = 0 To buf.Length - 1 : buf(i) = phrase(i Mod phrase.Length) : Next
                Dim ku = h.ComputeHash(buf)
                Return h.ComputeHash(ku.Concat(engineId).Concat(ku).ToArray())
            End Using
        End Function
        Friend Shared Function Mac(algorithm As String, key As Byte(), message As Byte()) As Byte()
            Using h = HMAC.Create("HMAC" & algorithm)
                h.Key = key
                Return h.ComputeHash(message).Take(12).ToArray()
            End Using
        End Function
        Friend Shared Function NewSalt(boots As Integer) As Byte()
            Return BitConverter.GetBytes(IPAddress.HostToNetworkOrder(boots)).Concat(BitConverter.GetBytes(Threading.Interlocked.Increment(salt))).ToArray()
        End Function
        Friend Shared Function Crypt(encrypt As Boolean, key As Byte(), saltBytes As Byte(), data As Byte()) As Byte()
            Using d = DES.Create()
                d.Mode = CipherMode.CBC : d.Padding = PaddingMode.None
                Dim iv = Enumerable.Range(0, 8).Select(Function(i) CByte(key(8 + i) Xor saltBytes(i))).ToArray()
                If data.Length Mod 8 <> 0 Then Array.Resize(data, data.Length + 8 - data.Length Mod 8)
                Using t = If(encrypt, d.CreateEncryptor(key.Take(8).ToArray(), iv), d.CreateDecryptor(key.Take(8).ToArray(), iv))
                    Return t.TransformFinalBlock(data, 0, data.Length)
                End Using
            End Using
        End Function
    End Class
End Namespace

Namespace Global.Lextm.SharpSnmpLib.Messaging
    Public Enum WalkMode
        WithinSubtree = 1
    End Enum

    Public Class SnmpPdu
        Friend Tag As Byte, ErrorStatus As Long
        Public ReadOnly Property Variables As IList(Of Variable)
        Friend Sub New(n As Ber.Node)
            Tag = n.Tag : ErrorStatus = Ber.ToLong(n.Items(1).Raw)
            _Variables = n.Items(3).Items.Select(Function(v) New Variable(CType(SnmpData.Make(6, v.Items(0).Raw), ObjectIdentifier), SnmpData.Make(v.Items(1).Tag, v.Items(1).Raw))).ToList()
        End Sub
    End Class

    Public Interface ISnmpMessage
        ReadOnly Property Pdu As SnmpPdu
    End Interface
    ''' <summary>A decoded v3 message: the authoritative engine's data and the PDU.</summary>
    Public Class ResponseMessage : Implements ISnmpMessage
        Public ReadOnly Property Pdu As SnmpPdu Implements ISnmpMessage.Pdu
        Friend EngineId As Byte(), Boots As Integer, Time As Integer
        Friend Sub New(engineId As Byte(), boots As Integer, time As Integer, pdu As SnmpPdu)
            Me.EngineId = engineId : Me.Boots = boots : Me.Time = time : _Pdu = pdu
        End Sub
    End Class
    Public Class ReportMessage : Inherits ResponseMessage
        Friend Sub New(m As ResponseMessage)
            MyBase.New(m.EngineId, m.Boots, m.Time, m.Pdu)
        End Sub
    End Class

    Public Class Discovery
        Private ReadOnly type As SnmpType
        Friend Sub New(type As SnmpType)
            Me.type = type
        End Sub
        Public Function GetResponse(timeout As Integer, receiver As IPEndPoint) As ReportMessage
            Return New ReportMessage(Messenger.V3(receiver, timeout, Messenger.NextMessageId, {}, Nothing, {}, 0, 0, Ber.Pdu(type, Messenger.NextRequestId, 0, 0, {})))
        End Function
    End Class

    Public Class GetRequestMessage
        Private ReadOnly messageId As Integer, requestId As Integer, user As OctetString, variables As IList(Of Variable), privacy As Security.IPrivacyProvider, report As ISnmpMessage
        ''' <summary>
        ''' The version and maxMessageSize arguments are ignored in this stub. The message is always
        ''' built as v3, with Messenger.MaxMessageSize (65507) in its header. SharpSnmpLib writes
        ''' the given maximum size into the header.
        ''' </summary>
        Public Sub New(version As VersionCode, messageId As Integer, requestId As Integer, userName As OctetString, variables As IList(Of Variable), privacy As Security.IPrivacyProvider, maxMessageSize As Integer, report As ISnmpMessage)
            Me.messageId = messageId : Me.requestId = requestId : user = userName : Me.variables = variables : Me.privacy = privacy : Me.report = report
        End Sub
        Public Function GetResponse(timeout As Integer, receiver As IPEndPoint) As ISnmpMessage
            Return Messenger.Request(receiver, timeout, messageId, user, privacy, report, Ber.Pdu(SnmpType.GetRequestPdu, requestId, 0, 0, variables.Select(Function(v) v.Id.ToString())))
        End Function
    End Class

    Public Class Messenger
        Private Shared counter As Integer = New Random().Next(1, 100000)
        Public Shared ReadOnly Property NextMessageId As Integer
            Get
                Return Threading.Interlocked.Increment(counter)
            End Get
        End Property
        Public Shared ReadOnly Property NextRequestId As Integer
            Get
                Return Threading.Interlocked.Increment(counter)
            End Get
        End Property
        Public Shared ReadOnly Property MaxMessageSize As Integer = 65507

        Public Shared Function GetNextDiscovery(type As SnmpType) As Discovery
            Return New Discovery(type)
        End Function

        ''' <summary>v3 bulk walk from the root OID, appending to list until the subtree or the MIB view ends.</summary>
        Public Shared Function BulkWalk(version As VersionCode, endpoint As IPEndPoint, user As OctetString, table As ObjectIdentifier, list As IList(Of Variable), timeout As Integer, maxRepetitions As Integer, mode As WalkMode, privacy As Security.IPrivacyProvider, report As ISnmpMessage) As Integer
            ' The version argument is ignored, so every request is sent as a v3 message under the
            ' user name, even when V1 or V2 is passed. SharpSnmpLib sends a v1 or v2c walk with
            ' community security. Each batch starts at the last OID returned. The walk stops at an
            ' empty batch, at EndOfMibView, or at the first OID outside the root, counting only
            ' the variables it added.
            Dim root = table.ToString() & ".", start = table.ToString(), count = 0
            Do
                Dim vars = Request(endpoint, timeout, NextMessageId, user, privacy, report, Ber.Pdu(SnmpType.GetBulkRequestPdu, NextRequestId, 0, maxRepetitions, {start})).Pdu.Variables
                If vars.Count = 0 Then Return count
                For Each v In vars
                    If v.Data.Tag = &H82 OrElse Not v.Id.ToString().StartsWith(root) Then Return count
                    list.Add(v) : count += 1 : start = v.Id.ToString()
                Next
            Loop
        End Function

        ''' <summary>An authenticated (and, with DES, encrypted) v3 request using the engine data of the report.</summary>
        Friend Shared Function Request(receiver As IPEndPoint, timeout As Integer, messageId As Integer, user As OctetString, privacy As Security.IPrivacyProvider, report As ISnmpMessage, pdu As Byte()) As ResponseMessage
            Dim e = DirectCast(report, ResponseMessage)
            Dim r = V3(receiver, timeout, messageId, e.EngineId, privacy, user.Raw, e.Boots, e.Time, pdu)
            ' A usmStatsNotInTimeWindows report carries the engine's current boots and time: resend once with them.
            If r.Pdu.Tag = &HA8 AndAlso r.Pdu.Variables(0).Id.ToString() = "1.3.6.1.6.3.15.1.1.2.0" Then r = V3(receiver, timeout, NextMessageId, r.EngineId, privacy, user.Raw, r.Boots, r.Time, pdu)
            If r.Pdu.Tag = &HA8 Then Throw New Exception("SNMP report " & r.Pdu.Variables(0).Id.ToString())
            If r.Pdu.ErrorStatus <> 0 Then Throw New Exception("SNMP error status " & r.Pdu.ErrorStatus)
            Return r
        End Function

        ''' <summary>One v3 message exchange (RFC 3412 message, RFC 3414 security parameters).</summary>
        Friend Shared Function V3(receiver As IPEndPoint, timeout As Integer, messageId As Integer, engineId As Byte(), privacy As Security.IPrivacyProvider, user As Byte(), boots As Integer, time As Integer, pdu As Byte()) As ResponseMessage
            Dim auth = If(privacy Is Nothing, Nothing, privacy.AuthenticationProvider)
            Dim authKey As Byte() = Nothing, privKey As Byte() = Nothing, salt As Byte() = {}
            If auth IsNot Nothing AndAlso auth.Phrase.Length > 0 Then authKey = Security.Usm.LocalKey(auth.Algorithm, auth.Phrase, engineId)
            If authKey IsNot Nothing AndAlso privacy.Phrase IsNot Nothing Then privKey = Security.Usm.LocalKey(auth.Algorithm, privacy.Phrase, engineId)
            Dim data = Ber.Tlv(&H30, Ber.Str(engineId), Ber.Str({}), pdu)
            If privKey IsNot Nothing Then salt = Security.Usm.NewSalt(boots) : data = Ber.Str(Security.Usm.Crypt(True, privKey, salt, data))
            Dim flags = CByte(4 Or If(authKey Is Nothing, 0, 1) Or If(privKey Is Nothing, 0, 2))
            Dim build = Function(authParams As Byte()) Ber.Tlv(&H30, Ber.Int(3), Ber.Tlv(&H30, Ber.Int(messageId), Ber.Int(MaxMessageSize), Ber.Str({flags}), Ber.Int(3)),
                Ber.Str(Ber.Tlv(&H30, Ber.Str(engineId), Ber.Int(boots), Ber.Int(time), Ber.Str(user), Ber.Str(authParams), Ber.Str(salt))), data)
            Dim msg = build(If(authKey Is Nothing, New Byte() {}, New Byte(11) {}))
            If authKey IsNot Nothing Then msg = build(Security.Usm.Mac(auth.Algorithm, authKey, msg))

            Dim top = Ber.Parse(Ber.Exchange(receiver, msg, timeout))(0).Items
            Dim sec = Ber.Parse(top(2).Raw)(0).Items
            Dim scoped = top(3)
            If scoped.Tag = 4 Then scoped = Ber.Parse(Security.Usm.Crypt(False, privKey, sec(5).Raw, scoped.Raw))(0)
            Return New ResponseMessage(sec(0).Raw, CInt(Ber.ToLong(sec(1).Raw)), CInt(Ber.ToLong(sec(2).Raw)), New SnmpPdu(scoped.Items(2)))
        End Function
    End Class
End Namespace

Namespace Global.SnmpSharpNet
    Public Enum SnmpVersion
        Ver1 = 0
        Ver2 = 1
        Ver3 = 3
    End Enum

    Public Class Oid
        Private ReadOnly text As String
        Friend Sub New(text As String)
            Me.text = text
        End Sub
        Public Overrides Function ToString() As String
            Return text
        End Function
    End Class

    Public Class AsnType
        Private ReadOnly data As Lextm.SharpSnmpLib.SnmpData
        Friend Sub New(data As Lextm.SharpSnmpLib.SnmpData)
            Me.data = data
        End Sub
        Public ReadOnly Property Type As Byte
            Get
                Return data.Tag
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return data.ToString()
        End Function
    End Class

    Public Class SnmpConstants
        Public Shared Function GetTypeName(type As Byte) As String
            Select Case type
                Case 2 : Return "Integer32"
                Case 4 : Return "OctetString"
                Case 5 : Return "Null"
                Case 6 : Return "ObjectId"
                Case &H40 : Return "IPAddress"
                Case &H41 : Return "Counter32"
                Case &H42 : Return "Gauge32"
                Case &H43 : Return "TimeTicks"
                Case &H44 : Return "Opaque"
                Case &H46 : Return "Counter64"
                Case &H80 : Return "NoSuchObject"
                Case &H81 : Return "NoSuchInstance"
                Case &H82 : Return "EndOfMibView"
            End Select
            Return "Unknown"
        End Function
    End Class

    ''' <summary>v1/v2c get and walk (getnext for v1, getbulk for v2c). Nothing on any failure; v3 is not offered here.</summary>
    Public Class SimpleSnmp
        Private ReadOnly receiver As IPEndPoint, community As String

        ''' <summary>
        ''' This constructor sets no receiver or community, so Valid is False and every Get or Walk
        ''' returns Nothing. SnmpSharpNet's parameterless SimpleSnmp instead targets the loopback
        ''' address on port 161 with the community "public".
        ''' </summary>
        Public Sub New()
        End Sub
        Public Sub New(host As String, community As String)
            Me.New(host, 161, community)
        End Sub
        Public Sub New(host As String, port As Integer, community As String)
            Me.community = community
            Try
                Dim ip As IPAddress = Nothing
                If Not IPAddress.TryParse(host, ip) Then ip = Dns.GetHostAddresses(host).First(Function(a) a.AddressFamily = AddressFamily.InterNetwork)
                receiver = New IPEndPoint(ip, port)
            Catch
            End Try
        End Sub

        Public ReadOnly Property Valid As Boolean
            Get
                Return receiver IsNot Nothing AndAlso Not String.IsNullOrEmpty(community)
            End Get
        End Property

        Private Function Request(version As SnmpVersion, type As Lextm.SharpSnmpLib.SnmpType, oids As IEnumerable(Of String)) As IList(Of Lextm.SharpSnmpLib.Variable)
            If Not Valid OrElse version = SnmpVersion.Ver3 Then Return Nothing
            Try
                Dim pdu = Lextm.SharpSnmpLib.Ber.Community(receiver, version, community, type, If(type = Lextm.SharpSnmpLib.SnmpType.GetBulkRequestPdu, 10, 0), oids, 2000)
                Return If(pdu.ErrorStatus = 0, pdu.Variables, Nothing)
            Catch
                Return Nothing
            End Try
        End Function

        Public Function [Get](version As SnmpVersion, oids As String()) As Dictionary(Of Oid, AsnType)
            Dim vars = Request(version, Lextm.SharpSnmpLib.SnmpType.GetRequestPdu, oids)
            If vars Is Nothing Then Return Nothing
            Return vars.ToDictionary(Function(v) New Oid(v.Id.ToString()), Function(v) New AsnType(v.Data))
        End Function

        Public Function Walk(version As SnmpVersion, rootOid As String) As Dictionary(Of Oid, AsnType)
            If Not Valid OrElse version = SnmpVersion.Ver3 Then Return Nothing
            Dim result As New Dictionary(Of Oid, AsnType)
            Dim root = New Lextm.SharpSnmpLib.ObjectIdentifier(rootOid).ToString(), start = root
            Do
                Dim vars = Request(version, If(version = SnmpVersion.Ver1, Lextm.SharpSnmpLib.SnmpType.GetNextRequestPdu, Lextm.SharpSnmpLib.SnmpType.GetBulkRequestPdu), {start})
                If vars Is Nothing OrElse vars.Count = 0 Then Return result
                For Each v In vars
                    If v.Data.Tag >= &H80 OrElse Not v.Id.ToString().StartsWith(root & ".") Then Return result
                    result.Add(New Oid(v.Id.ToString()), New AsnType(v.Data))
                    start = v.Id.ToString()
                Next
            Loop
        End Function
    End Class
End Namespace
