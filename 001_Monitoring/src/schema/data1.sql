-- data1: CL_DB_Settings (SMTP, global mail texts, global recipients), CL_Lizenz
-- The licence/demo table is added here by the developer of CL_Lizenz.
CREATE TABLE Smtp (ID INTEGER PRIMARY KEY AUTOINCREMENT, Server TEXT COLLATE NOCASE, Absender TEXT COLLATE NOCASE, Absender_Name TEXT COLLATE NOCASE, Benutzername TEXT COLLATE NOCASE, Kennwort TEXT COLLATE NOCASE, SSL INTEGER, Port INTEGER, TLS INTEGER);
CREATE TABLE Mail_Subject (ID INTEGER PRIMARY KEY AUTOINCREMENT, backup TEXT COLLATE NOCASE, cpu TEXT COLLATE NOCASE, dhcp TEXT COLLATE NOCASE, event TEXT COLLATE NOCASE, hdd TEXT COLLATE NOCASE, network TEXT COLLATE NOCASE, ping TEXT COLLATE NOCASE, rds TEXT COLLATE NOCASE, services TEXT COLLATE NOCASE, snmp TEXT COLLATE NOCASE, smart TEXT COLLATE NOCASE);
CREATE TABLE Mail_Body (ID INTEGER PRIMARY KEY AUTOINCREMENT, backup TEXT COLLATE NOCASE, cpu TEXT COLLATE NOCASE, dhcp TEXT COLLATE NOCASE, event TEXT COLLATE NOCASE, hdd TEXT COLLATE NOCASE, network TEXT COLLATE NOCASE, ping TEXT COLLATE NOCASE, rds TEXT COLLATE NOCASE, services TEXT COLLATE NOCASE, snmp TEXT COLLATE NOCASE, smart TEXT COLLATE NOCASE);
CREATE TABLE MailTo (ID INTEGER PRIMARY KEY AUTOINCREMENT, Mail TEXT COLLATE NOCASE);

-- The settings form updates the one Smtp row by its ID; "smtp.server.com" means "not set up yet".
INSERT INTO Smtp (Server, Absender, Absender_Name, Benutzername, Kennwort, SSL, Port, TLS) VALUES ('smtp.server.com', '', '', '', '', 0, 25, 0);

-- Default texts, used when a sensor has no own subject or body.
INSERT INTO Mail_Subject (backup, cpu, dhcp, event, hdd, network, ping, rds, services, snmp, smart) VALUES (
 '$computername: backup $backupstatus',
 '$computername: CPU alarm',
 '$computername: DHCP alarm $dhcpstatus',
 '$computername: event $eventid in $eventprotocol',
 '$computername: low disk space',
 '$computername: network alarm',
 '$computername: $pingfor $pingstatus',
 '$computername: RDS alarm $rdsservice',
 '$computername: service $service $servicestatus',
 '$computername: SNMP $snmpdesc $snmpvalue',
 '$computername: SMART $smartmodel $smartstatus');
INSERT INTO Mail_Body (backup, cpu, dhcp, event, hdd, network, ping, rds, services, snmp, smart) VALUES (
 'Backup on $computername started $backupstart, ended $backupend: $backupstatus',
 'CPU alarm on $computername.',
 'DHCP on $computername: $dhcpstatus ($dhcptime)',
 'Event $eventid ($eventcategory) from $eventsource in $eventprotocol on $computername at $eventtime: $eventdetails',
 'Low disk space on $computername.',
 'Network alarm on $computername.',
 '$pingfor $pingstatus from $computername ($pingtime)',
 'RDS on $computername: $rdsservice ($rdstime)',
 'Service $service_name ($service) on $computername is $servicestatus ($servicetime)',
 'SNMP $snmpdesc ($snmpoid) on $snmpip: value $snmpvalue, alarm $snmpcompare $snmpalarm ($snmptime)',
 'Disk $smartmodel ($smartserial) on $computername: $smartstatus ($smarttime)');

-- CL_Lizenz: the start of the demo period (the first row counts) and the keys the vendor's server confirmed.
CREATE TABLE Demo (ID INTEGER PRIMARY KEY AUTOINCREMENT, Startdatum DATETIME);
CREATE TABLE Lizenz (ID INTEGER PRIMARY KEY AUTOINCREMENT, HardwareID TEXT COLLATE NOCASE, Lizenzkey TEXT COLLATE NOCASE);
