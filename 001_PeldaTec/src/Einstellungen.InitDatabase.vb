Imports System.Text.RegularExpressions
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports MySqlConnector

Partial Public Class Einstellungen
    Inherits RadForm

    ''' <summary>
    ''' Creates the database DBPeldaTecName and then its tables, seed rows, the BDPMGTUSER account,
    ''' the edition-dependent Konfiguration rows and the reporting views. Every statement runs
    ''' through ExecSQLSQLMySql_NewDB with the administrator credentials from the form. An empty
    ''' return means success. The first non-empty return shows a message and ends the click. The
    ''' steps must keep their order, since views need their tables and seeds refer to fixed ids.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        ' Sql_Stmt is overwritten before every call and ErrorText right after it, and an empty
        ' ErrorText is the only success signal the handler checks. Any step can still read the
        ' previous step's statement text until it assigns its own, and the two invoice helpers
        ' near the end rely on exactly that. x carries the typed answer of the drop prompt back
        ' from JNInputBox, xx holds the question text, and y is the copy that the J test compares.
        Dim x, xx, y, Sql_Stmt, ErrorText As String
        Dim reply As DialogResult
        Dim resp As DataSet = New DataSet
        Dim DbDetails As DataTable = New DataTable

        ' All checks run before any connection is made. A missing value stops the click with a
        ' message and leaves the server untouched.
        If MariaDBServer.Text = "" Then
            ' Me makes this form the owner of the message box. Exit Sub leaves before the admin,
            ' name and pattern checks run, so the user sees only this first complaint even when
            ' several boxes are empty, and each click reaches at most one further check. Nothing
            ' has been sent to the server and LoginForm1 has not been touched at this point.
            RadMessageBox.Show(Me, "Bitte die Datenbankparameter zum Initialisieren eingeben!", "Fehler")
            Exit Sub
        End If


        ' Both boxes must be filled because every statement in this handler runs under this one
        ' administrator login: CREATE DATABASE, DROP DATABASE, every table, CREATE USER, GRANT and
        ' the views. No other account is tried. Or, unlike OrElse, evaluates both comparisons
        ' before deciding.
        If Admin.Text = "" Or AdminPW.Text = "" Then
            RadMessageBox.Show(Me, "Bitte den Benutzernamen und das Passwort des Datenbankadministrators zum Initialisieren eingeben!", "Fehler")
            Exit Sub
        End If


        ' An empty name would also fail the pattern test below, because + demands at least one
        ' character, but this check comes first and gives the more specific message. The name is
        ' used exactly as typed, with no trimming, so a leading or trailing blank reaches the
        ' pattern and is rejected there.
        If DBPeldaTecName.Text = "" Then
            RadMessageBox.Show(Me, "Bitte den Datenbanknamen zum Initialisieren eingeben!", "Fehler")
            Exit Sub
        End If

        ' The name is placed unquoted into every statement. This check admits only ASCII letters,
        ' digits, '_', '$' and characters from U+0080 to U+FFFF, so the name stays one identifier.
        ' A name the server still refuses shows up as the CREATE DATABASE error message.
        If Not Regex.IsMatch(DBPeldaTecName.Text, "^[0-9A-Za-z_$\u0080-\uFFFF]+$") Then
            ' Examples traced through the pattern: 'Mitglieder_2' and 'Daten$' pass, and so does a
            ' name with 'ä', because that character lies in the range from U+0080 up. 'Verein-1',
            ' 'Verein 1' and 'a.b' stop here. A dot would otherwise split the text into a database
            ' part and a table part in every qualified name built below. A blank or a quote would
            ' end the identifier early and leave the rest of the text to be read as further SQL.
            RadMessageBox.Show(Me, "Der Datenbankname darf nur Buchstaben, Ziffern, '_' und '$' enthalten!", "Fehler")
            Exit Sub
        End If

        ' Server and port go to LoginForm1 before the first statement. An empty port becomes 3306,
        ' the MariaDB default.
        If Not MariaDBServer.Text = "" Then
            ' These assignments run before any statement and are never undone. LoginForm1 keeps
            ' this server and port even when the user declines the drop or a later statement
            ' fails. The surrounding If cannot be false, because an empty server box already ended
            ' the click above, and its End If closes just before the Try block.
            LoginForm1.Servername = MariaDBServer.Text
            ' The port is taken as text with no numeric or range check. A value such as 'abc' or
            ' '70000' is not caught here and can only fail once the first statement tries to
            ' connect.
            LoginForm1.Port = MariaPort.Text
            ' The box value is assigned first and replaced only when the box is empty. So '3307'
            ' stays '3307' and '' becomes '3306'. A box holding only blanks is not empty and keeps
            ' its blanks.
            If MariaPort.Text = "" Then
                LoginForm1.Port = "3306"
            End If


' After a successful drop, execution jumps back here and runs CREATE DATABASE again. The prompt
' comes back only if the create again reports an existing database, and each pass needs a new "J".
Anfang:
            ' The tables below declare no character set. Their varchar and text columns inherit
            ' utf8mb4 and this collation. Columns declared nvarchar or nchar take the national
            ' character set (utf8, three bytes per character) with that set's own default
            ' collation. So this German collation applies only to the varchar columns.
            Sql_Stmt = "CREATE DATABASE " & DBPeldaTecName.Text & " CHARACTER SET utf8mb4 COLLATE utf8mb4_german2_ci "

            ' This call and the DROP below run before the Try block begins, so the Catch at the
            ' end does not cover them and only their returned text is examined. The last argument
            ' is "mysql", a database that exists on every MariaDB server, because the database
            ' being created does not exist until this statement has succeeded.
            ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")

            ' An empty ErrorText means the database was created. The "database exists" test relies
            ' on the server's English message text and is made case-insensitive with UCase. Any
            ' other error, or a localised message, takes the last branch and stops the run.
            If ErrorText = "" Then
            ElseIf InStr(UCase(ErrorText), "DATABASE EXISTS") > 0 Then
                ' Clearing x before each prompt matters on a second pass after GoTo Anfang: the J
                ' test then sees only what this prompt leaves in x, not the answer from the first
                ' pass. The prompt is German and expects J for yes, and the UCase test below
                ' accepts it in either letter case.
                x = ""
                xx = "Ihre Datenbank ist bereits vorhanden. Soll sie gelöscht und neu angelegt werden?"
                ' JNInputBox receives the title, the question xx and x. Once it returns, x is
                ' expected to hold the typed answer, and the next line copies it to y for the J
                ' test.
                reply = JNInputBox.ShowDialog("Datenbanklöschung", xx, "", x, True)
                y = x
                ' Only "J" or "j" leads to the drop. Any other answer, including an empty one,
                ' leaves the database as it is and stops without creating anything.
                If UCase(y) = "J" Then
                    ' DROP DATABASE removes every table and row in that database, with no way
                    ' back, before the create is retried.
                    Sql_Stmt = "DROP DATABASE " & DBPeldaTecName.Text & " "

                    ' The drop also runs against "mysql", so it does not need a connection to the
                    ' database it removes. If it fails, the message shows the server's text and
                    ' the click ends before the create is retried, so no table statement is ever
                    ' aimed at the old database.
                    ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                    If Not ErrorText = "" Then
                        RadMessageBox.Show(Me, "Initialdatenbank konnte nicht gelöscht werden. Ursache: " & ErrorText, "Fehler")
                        Exit Sub
                    End If
                    ' The jump re-enters the block at the Anfang label, so CREATE DATABASE is
                    ' rebuilt from the current name and sent again. If this second create fails
                    ' for any reason other than an existing database, the last branch reports it
                    ' and ends the click. The database dropped just before stays gone.
                    GoTo Anfang
                Else
                    ' Any answer other than J ends the click without a message. The existing
                    ' database is left as it is, while LoginForm1 already holds the server and
                    ' port set above.
                    Exit Sub
                End If
            Else
                ' Every other returned error of the first CREATE ends the click here, before any
                ' table statement is built, so this path leaves nothing new on the server. The
                ' server's text is appended unchanged as the cause, in whatever language the
                ' server reports it.
                RadMessageBox.Show(Me, "Ihre Datenbank kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                Exit Sub
            End If

        End If

        ' Only thrown exceptions reach the Catch. A failed statement comes back as error text and
        ' leaves through its own Exit Sub. Nothing is rolled back, because each CREATE commits on
        ' its own on this server. An aborted run leaves a partial database behind. Running again
        ' reaches the "database exists" prompt, which offers the drop.
        Try
            ' An empty server box ended the click at the top, and nothing in between changes the
            ' box, so this test passes whenever it is reached. Its End If is the last line inside
            ' the Try, after the Artikelgruppen view, so every table and view below sits inside
            ' it.
            If Not MariaDBServer.Text = "" Then
                ' Inhalt is a MEDIUMBLOB, which holds up to 16,777,215 bytes per row, against the
                ' 4,294,967,295 bytes of the LONGBLOB columns in Dokumente and Vorlagen. KontaktID
                ' is the only NOT NULL column besides id, so every insert must name a contact,
                ' while docid may stay NULL. DATETIME(0) keeps whole seconds only, so any fraction
                ' of a second is not kept.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Archiv (id MEDIUMINT NOT NULL AUTO_INCREMENT, Datum DATETIME(0) NULL, Ordnerdatum DATETIME(0) NULL, Docgruppe VARCHAR(50) NULL, Dateiname VARCHAR(255) NULL, docid MEDIUMINT NULL, KontaktID int NOT NULL, Inhalt MEDIUMBLOB NULL, PRIMARY KEY (id) )"

                ' Table statements pass "mysql" as the last argument, the same as CREATE DATABASE.
                ' They reach the new database only through the DBPeldaTecName prefix written into
                ' each statement text, so every CREATE TABLE and INSERT below carries that prefix.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                ' Every step below follows this pattern. A non-empty ErrorText shows a message
                ' naming the object, and Exit Sub ends the handler. No later statement runs, and
                ' neither the closing message nor RadButton2_Click is reached. The message box is
                ' the only record of which step stopped the run.
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Archiv kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' A LONGBLOB holds up to 4,294,967,295 bytes per row. Reading or writing such a
                ' value is still bounded by the server's max_allowed_packet.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Dokumente (id MEDIUMINT NOT NULL AUTO_INCREMENT, Docbinary LONGBLOB NULL, PRIMARY KEY (id) )"

                ' Dokumente has only id and Docbinary, so nothing in this table ties a binary to a
                ' contact. Archiv.docid is a MEDIUMINT, the same type as this id, and is the only
                ' column in the schema with that name pattern.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Dokumente kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' LKZ is a one-character flag with default 'N'. Bereiche, Zugriffsbeschraenkungen,
                ' Benutzerverwaltung and Tabellenmanager all carry it, and every seed in this
                ' handler that sets LKZ writes 'N'. Bereich may be NULL, so an area without a name
                ' is accepted by the table.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Bereiche (id MEDIUMINT NOT NULL AUTO_INCREMENT, Bereich VARCHAR(50) NULL, LKZ nvarchar(1) NOT NULL default 'N', PRIMARY KEY (id) )"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Bereiche kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Each row pairs one BenutzerID with one BereichID. No unique key covers the pair,
                ' so the table itself does not reject the same pairing a second time. Neither id
                ' is checked against Benutzerverwaltung or Bereiche when a row is inserted.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Zugriffsbeschraenkungen (id MEDIUMINT NOT NULL AUTO_INCREMENT, BenutzerID MEDIUMINT NOT NULL, BereichID MEDIUMINT NOT NULL, LKZ nvarchar(1) NOT NULL default 'N', PRIMARY KEY (id) )"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Zugriffsbeschränkuneng kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The three role columns are boolean, which MariaDB stores as TINYINT(1), and each
                ' defaults to 0. A user inserted without them therefore holds no role at all.
                ' Benutzername is NOT NULL but has no unique key. Passwort is limited to 50
                ' characters, so a longer value cannot be stored in full.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Benutzerverwaltung (id MEDIUMINT NOT NULL AUTO_INCREMENT, Benutzername varchar(50) NOT NULL, Passwort varchar(50) NULL, unterschrift varchar(30) NULL, Administrator boolean not null default 0, Mitarbeiter boolean not null default 0, Gast boolean not null default 0, LKZ nvarchar(1) NOT NULL DEFAULT 'N', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Benutzerverwaltung kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' MariaDB accepts INSERT without INTO. On a fresh table this row gets id 1, which
                ' the Zugriffsbeschraenkungen seed relies on.
                Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Bereiche (Bereich,LKZ) VALUES('Allgemein','N')"

                ' The area row is inserted right after the tables are created. It takes id 1 only
                ' because nothing was inserted into Bereiche before it. After a drop and
                ' re-create, the counter starts from 1 again, so a repeated run gives the same id.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Bereiche. Der Standardbereich kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' BenutzerID 1 and BereichID 1 are the admin user and the 'Allgemein' area. Both
                ' get id 1 only because their tables start empty. With no foreign keys, it does
                ' not matter that the admin user is inserted after this row.
                Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Zugriffsbeschraenkungen (BenutzerID,BereichID,LKZ) VALUES(1,1,'N')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Zugriffsbeschraenkungen. Der Standardbereich kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' These are the login credentials named in the closing message. A change here
                ' needs the same change in that message.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Benutzerverwaltung (Benutzername, Passwort, Administrator, Mitarbeiter, Gast, LKZ) VALUES('admin','Peldatec',1,0,0,'N')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Benutzerverwaltung: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' ALTER ... SET DEFAULT changes only what later inserts receive when they leave
                ' LKZ out. It does not touch the admin row inserted just before, which already
                ' holds the 'N' written by its own INSERT.
                Sql_Stmt = "ALTER TABLE " & DBPeldaTecName.Text & ".Benutzerverwaltung ALTER LKZ SET DEFAULT 'N'"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Benutzerverwaltung kann nicht angepasst. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The password is embedded as a string literal. Backslashes are doubled and single
                ' quotes are doubled, so the server reads back exactly what was typed. For
                ' example, the input a'b\ becomes 'a''b\\' and is stored as a'b\. Both
                ' replacements are needed because the server treats a backslash as an escape
                ' inside quotes under the default sql_mode. With no host part, the account is
                ' 'BDPMGTUSER'@'%', and the same account serves every database created this way.
                ' An empty box gets the default password that the save then writes to the ini file.
                If PWRenverelMgtuser.Text = "" Then PWRenverelMgtuser.Text = "PeldaTec$" & Year(Now) & "#"
                ' Year(Now) reads the clock of this PC, so the generated default depends on the
                ' calendar year in which the database is created. The value written back into the
                ' box is also the one shown in the closing message. A password typed by the user
                ' is used as is, with no length or content rule applied here.
                Sql_Stmt = "CREATE USER 'BDPMGTUSER' IDENTIFIED BY '" & Replace(Replace(PWRenverelMgtuser.Text, "\", "\\"), "'", "''") & "'"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                ' When the account already exists, the server refuses with a "CREATE USER failed
                ' for" message. That case is not shown and is not treated as a failure. Any other
                ' error is shown but does not stop the run, because there is no Exit Sub here.
                If Not ErrorText = "" And InStr(UCase(ErrorText), "CREATE USER FAILED FOR") = 0 Then
                    ' ErrorText is overwritten by the GRANT call below, so an error shown here no
                    ' longer affects the outcome. Whether the run continues depends only on the
                    ' result of the GRANT.
                    RadMessageBox.Show(Me, "Benutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                End If

                ' The first branch is the existing-account case: its password stays as it was, and
                ' it gets the rights on this database. The Else branch runs both after a successful
                ' CREATE USER and after any other CREATE USER error, so the GRANT is attempted in
                ' both cases.
                If Not ErrorText = "" And InStr(UCase(ErrorText), "CREATE USER FAILED FOR") > 0 Then
                    ' A GRANT adds rights to those the account already holds, so rights that
                    ' BDPMGTUSER has on other databases created this way stay in place. This
                    ' statement grants rights on the current database only. Nothing in this
                    ' handler grants the account access anywhere else.
                    Sql_Stmt = "GRANT ALL PRIVILEGES ON " & DBPeldaTecName.Text & ".* TO 'BDPMGTUSER'"
                Else

                    ' The grant covers only DBPeldaTecName. GRANT combined with IDENTIFIED BY is
                    ' MariaDB syntax. On a server that rejects this form, the run stops here, after
                    ' the first tables already exist.
                    Sql_Stmt = "GRANT ALL PRIVILEGES ON " & DBPeldaTecName.Text & ".* TO 'BDPMGTUSER' IDENTIFIED BY '" & Replace(Replace(PWRenverelMgtuser.Text, "\", "\\"), "'", "''") & "'"
                End If

                ' When the GRANT fails, the tables from Archiv to Benutzerverwaltung and their
                ' seeds already exist, and BDPMGTUSER may already exist without rights on this
                ' database. A new run then meets the existing-database prompt. After the drop,
                ' CREATE USER reports the existing account, so that pass uses the first GRANT
                ' form, the one without a password.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Benutzerrechte können nicht geändert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Status defaults to 'aktiv'. The views list only 'aktiv' contacts, or 'aktiv' and
                ' 'gesperrt'. The seeds store the letter salutation in Webseite, and several views
                ' expose that column as Anrede or Anredetext.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Kontaktliste (id MEDIUMINT NOT NULL AUTO_INCREMENT, Anr_Titel nvarchar(30) NULL, Vorname nvarchar(50) NULL, Name nvarchar(50) NULL, Firma nvarchar(75) NULL, Firma_Zusatz nvarchar(75) NULL, Adresse nvarchar(75) NULL, Adresse_Zusatz nvarchar(75) NULL, PLZ nvarchar(20) NULL, Ort nvarchar(50) NULL, Land nvarchar(30) NULL, Bemerkungen nvarchar(4000) NULL, Email nvarchar(75) NULL, Tel_gesch nvarchar(30) NULL, Tel_priv nvarchar(30) NULL, Mobil nvarchar(30) NULL, Fax nvarchar(30) NULL, Webseite nvarchar(100) NULL, CuraPatNr nvarchar(30) NULL, Angeh_Name nvarchar(30) NULL, Angeh_EinrichtungID int NULL, Status nvarchar(20) NOT NULL  default 'aktiv', PRIMARY KEY (id))"

                ' Every text column of Kontaktliste is nvarchar, so it takes the national
                ' character set described at CREATE DATABASE. Characters that need four bytes in
                ' UTF-8, such as emoji, fall outside that three-byte set. Angeh_EinrichtungID is a
                ' plain int, which Adressen and Dauerspendenliste look up in Einrichtung by id.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Kontaktliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Ids are given explicitly so that the other seeds can refer to contacts 1 and 2.
                ' An explicit id moves the AUTO_INCREMENT counter past it, so the first contact
                ' added in the app gets id 3. Contact 1 has a Firma and counts as a company donor.
                ' Contact 2 has Firma '' and counts as a private donor.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kontaktliste (id,Anr_Titel,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz,PLZ,Ort,Land,Bemerkungen,Email,Tel_gesch,Tel_priv,Mobil,Fax,Webseite,CuraPatNr,Angeh_Name,Angeh_EinrichtungID,Status) VALUES(1,'Frau','Erika','Mustermann','Musterfirma','','Musterstr. 99',NULL,'99999','Musterstadt',NULL,NULL,'kontakt@musternamen.de','99999-9999','99999-9999',NULL,'99999-9999','Sehr geehrte Frau Mustermann','0',NULL,1,'aktiv')"

                ' Contact 1 has a non-empty Firma, so it is the kind of row that
                ' Firmenspenderabfrage and Firmenspenderauswahl list. Those views only show a
                ' contact through a donation, and the only seeded donation belongs to contact 2,
                ' so contact 1 appears in neither of them after setup.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kontaktliste: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Both contacts set Angeh_EinrichtungID 1, which resolves to the single
                ' Einrichtung row seeded further down, and CuraPatNr '0'. Status is written out as
                ' 'aktiv' instead of being left to the default, so the seeds do not depend on that
                ' default.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kontaktliste (id,Anr_Titel,Vorname,Name,Firma,Firma_Zusatz,Adresse,Adresse_Zusatz,PLZ,Ort,Land,Bemerkungen,Email,Tel_gesch,Tel_priv,Mobil,Fax,Webseite,CuraPatNr,Angeh_Name,Angeh_EinrichtungID,Status) VALUES(2,'Herr','Max','Mustermann','','','Musterstr. 1',NULL,'99999','Musterstadt',NULL,NULL,'max@mustermann.de','99999-9999','99999-9999',NULL,'99999-9999','Sehr geehrter Herr Mustermann','0',NULL,1,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kontaktliste: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Zahlungsmethode, Spendenzweck, Spendenart, Mitgliedsart and Produktgruppe share
                ' one shape: a NOT NULL name, an optional description of up to 255 characters and
                ' a Status text defaulting to 'aktiv'. Their seeds give ids explicitly, starting
                ' at 1 without gaps. The AUTO_INCREMENT counter of each table therefore continues
                ' right after its last seeded id.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Zahlungsmethode (id MEDIUMINT NOT NULL AUTO_INCREMENT, Zahlungsmethode nvarchar(50) NOT NULL, Beschreibung nvarchar(255) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Zahlungsmethode kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Ids 1 to 9 are fixed, and the seeded donation uses ZahlungsmethodeID 1.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(1,'Rechnung','Zahlung durch Überweisung','aktiv')"

                ' Method 1 is the one the seeded donation references through ZahlungsmethodeID 1,
                ' so it must keep this id. No seed points at the other eight rows.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' The donation views join Zahlungsmethode with an inner join on ZahlungsmethodeID.
                ' A donation whose method row is missing therefore drops out of every view that
                ' joins the table, including views that do not show the method name.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(2,'Lastschrift','SEPA Lastschriftmandat','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(3,'PayPal','Zahlung über PayPal','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(4,'Dauerspende','Zahlung per Dauerauftrag','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The slash inside the quotes is ordinary text and needs no escaping. In these
                ' value lists only a single quote or a backslash needs doubling, as the
                ' Konfiguration paths further down show.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(5,'Klarna/Sofortüberweisung','Klarna/Sofortüberweisung','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(6,'Scheck','Spende per Scheck','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(7,'Bar','Barspende','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatzkann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(8,'Sachspende','Sachspende','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The description is stored with a trailing tab character, so an exact comparison
                ' with the text without the tab does not match this row.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Zahlungsmethode (id,Zahlungsmethode,Beschreibung,Status) VALUES(9,'Stripe SEPA','Stripe SEPA Überweisung" & vbTab & "','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Zahlungsmethode: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Each row links one contact to one event by KontaktID and VeranstaltungsID, both
                ' NOT NULL without defaults. RENR is numeric(20,0), a whole number of up to 20
                ' digits, like RENR and ANR in Rechnungen. Both dates default to NULL, so a row
                ' inserted without them has no registration date.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Veranstaltungsteilnehmer (id MEDIUMINT NOT NULL AUTO_INCREMENT, KontaktID int NOT NULL, VeranstaltungsID int NOT NULL, Anmeldedatum datetime NULL DEFAULT NULL, Teilnahmebesch_am datetime NULL DEFAULT NULL, Bemerkungen nvarchar(255) NULL, RENR numeric(20, 0) NULL, PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Veranstaltungsteilnehmer kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Spendenzweck (id MEDIUMINT NOT NULL AUTO_INCREMENT, Zweck nvarchar(50) NOT NULL, Beschreibung nvarchar(255) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Spendenzweck kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The seeded donation points at SpendenzweckID 1, so this row must keep id 1 for
                ' the donation views, which inner-join Spendenzweck, to list that donation.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenzweck (id,Zweck,Beschreibung,Status) VALUES(1,'laufenden Kosten','Spenden für die laufenden Kosten','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenzweck: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenzweck (id,Zweck,Beschreibung,Status) VALUES(2,'ohne','ohne Zweckbestimmung','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenzweck: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenzweck (id,Zweck,Beschreibung,Status) VALUES(3,'projektbezogene Spende','Spende für ein bestimmtes Projekt','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenzweck: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Spendenart (id MEDIUMINT NOT NULL AUTO_INCREMENT, Spendenart nvarchar(50) NOT NULL, Beschreibung nvarchar(255) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Spendenart kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Id 1 is the type that the seeded donation uses through SpendenartID 1. The inner
                ' joins in the donation views need that row to exist.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenart (id,Spendenart,Beschreibung,Status) VALUES(1,'Einzelspende','Spende einer Einzelperson/Institution','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenart (id,Spendenart,Beschreibung,Status) VALUES(2,'Sammelspende','Spende durch Spendenaufruf o.ä','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Dauerspende, Dauererstspende and Dauerfolgespende are three separate rows with
                ' ids 3, 4 and 5. A test for one of these names or ids matches only that row,
                ' never the other two.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenart (id,Spendenart,Beschreibung,Status) VALUES(3,'Dauerspende','wiederkehrende Spende','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenart (id,Spendenart,Beschreibung,Status) VALUES(4,'Dauererstspende','Dauererstspende','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenart (id,Spendenart,Beschreibung,Status) VALUES(5,'Dauerfolgespende','Dauerfolgespende','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spendenart (id,Spendenart,Beschreibung,Status) VALUES(6,'Sachspende','Sachspende','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spendenart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Mitgliedsbeitraege keeps its Mitgliedsart as varchar(30) text, not as an id into
                ' this table. A type name here longer than 30 characters could not be stored there
                ' unchanged. The longest seeded names, 'Gruppenmitgliedschaft' and 'Koporative
                ' Mitglieder', have 21 characters each.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Mitgliedsart (id MEDIUMINT NOT NULL AUTO_INCREMENT, Mitgliedsart nvarchar(50) NOT NULL, Beschreibung nvarchar(255) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Mitgliedsart kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Mitgliedsart (id,Mitgliedsart,Beschreibung,Status) VALUES(1,'Einzelmitglieder','Einzelmitglieder','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Mitgliedsart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Mitgliedsart (id,Mitgliedsart,Beschreibung,Status) VALUES(2,'Familienmitglieder','Familienmitglieder','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Mitgliedsart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Mitgliedsart (id,Mitgliedsart,Beschreibung,Status) VALUES(3,'Koporative Mitglieder','Koporative Mitglieder','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Mitgliedsart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Mitgliedsart (id,Mitgliedsart,Beschreibung,Status) VALUES(4,'Gruppenmitgliedschaft','Gruppenmitgliedschaft','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Mitgliedsart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Mitgliedsart (id,Mitgliedsart,Beschreibung,Status) VALUES(5,'Mitgliedsländer','Mitgliedsländer','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Mitgliedsart: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Artikel and Artikelimport store product groups in text columns. No column
                ' anywhere holds an id of this table, so renaming a group here changes no stored
                ' article. The seeded names are upper case with mixed-case descriptions.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Produktgruppe (id MEDIUMINT NOT NULL AUTO_INCREMENT, Produktgruppe nvarchar(50) NOT NULL, Beschreibung nvarchar(255) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Produktgruppe kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Produktgruppe (id,Produktgruppe,Beschreibung,Status) VALUES(1,'FERTIGUNG','Fertigung','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Produktgruppe: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Produktgruppe (id,Produktgruppe,Beschreibung,Status) VALUES(2,'MATERIAL','Material','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Produktgruppe: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Produktgruppe (id,Produktgruppe,Beschreibung,Status) VALUES(3,'MUSIK','Musik','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Produktgruppe: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Produktgruppe (id,Produktgruppe,Beschreibung,Status) VALUES(4,'SONSTIGES','Sonstiges','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Produktgruppe: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Produktgruppe (id,Produktgruppe,Beschreibung,Status) VALUES(5,'TANZ','Tanz','aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Produktgruppe: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Betrag is FLOAT, which is single precision and holds about 7 significant digits.
                ' For example, 1234567.89 is stored as 1234567.875. Tag_der_Zuwendung and
                ' Spendenbesch_am default to '1900-01-01', the date that the statistics and
                ' Spendenaufrufe views filter out. EinrichtungID defaults to 0, which keeps a
                ' donation out of Spendenaufrufe.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Spenden (id MEDIUMINT NOT NULL AUTO_INCREMENT, KontaktID int NOT NULL, KampagnenID int NOT NULL, Betrag float NULL, Betrag_in_Worten nvarchar(75) NULL, Bezahlt bit NOT NULL DEFAULT 0, Tag_der_Zuwendung datetime NULL DEFAULT '1900-01-01 00:00:00', SpendenzweckID int NOT NULL, ZahlungsmethodeID int NOT NULL, SpendenartID int NOT NULL, Kontoinhaber nvarchar(75) NULL, IBAN nvarchar(30) NULL, Spendenbesch_am datetime NULL DEFAULT '1900-01-01 00:00:00', Bemerkungen nvarchar(2048) NULL, EinrichtungID int NOT NULL DEFAULT 0, PRIMARY KEY (id))"

                ' KampagnenID, SpendenzweckID, ZahlungsmethodeID and SpendenartID are NOT NULL
                ' without defaults, so every donation insert must supply all four. Each must also
                ' match an existing row for the donation to appear in the views that inner-join
                ' those tables. IBAN allows 30 characters, and the seeded value, spaces included,
                ' has 22.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Spenden kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' This seed points at rows with id 1 in Kampagnen, Spendenzweck, Zahlungsmethode,
                ' Spendenart and Einrichtung, and at contact 2. There are no foreign keys, so
                ' Kampagnen and Einrichtung may be filled later in this run. The donation views
                ' join all of these with inner joins, so the seed only shows up once every
                ' referenced row exists.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Spenden (id,KontaktID,KampagnenID,Betrag,Betrag_in_Worten,Bezahlt,Tag_der_Zuwendung,SpendenzweckID,ZahlungsmethodeID,SpendenartID,Kontoinhaber,IBAN,Spendenbesch_am,Bemerkungen,EinrichtungID) VALUES(1,2,1,100,'Einhundert',0,'2025-01-01',1,1,1,'Max Mustermann','DE00 1234 5678 9999 00',NULL,'Spendenbescheinigung: ja',1)"

                ' Spendenbesch_am is given as NULL, so the column default does not apply to this
                ' row, because a DEFAULT is used only when the column is left out of the insert.
                ' Betrag 100 is stored exactly in FLOAT, since a whole number this small needs no
                ' rounding.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Spenden: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Status defaults to 'gesperrt', so a configuration row inserted without a Status
                ' starts out locked. All 88 seeds set Status explicitly.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Konfiguration (id MEDIUMINT NOT NULL AUTO_INCREMENT, Name nvarchar(50) NOT NULL,Alias_Inhalt nvarchar(50) NULL, docpath nvarchar(255) NULL, Status nvarchar(20) NOT NULL default 'gesperrt', PRIMARY KEY (id))"

                ' Name has no unique key, so the table would accept the same Name twice, while the
                ' loop below gives each of its 88 rows a distinct Name. Alias_Inhalt allows 50
                ' characters and docpath 255, which bound every value in the z entries. The
                ' longest docpath text, the Brief_zahlung1 sentence, stays well under 255.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Konfiguration kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Dim i As Integer
                ' Indices run from 0 to 88. z(0) is never filled or inserted, and z(1) to z(88)
                ' become Konfiguration ids 1 to 88. A new entry needs a larger bound here, a
                ' larger upper limit in the insert loop, and an assignment in the default block
                ' and in all three edition blocks.
                Dim z(88) As String
                ' Each entry is a ready SQL value list in the order Name, Alias_Inhalt, Status,
                ' docpath. That order matches the column list of the insert loop, which puts
                ' Status before docpath. An apostrophe inside a value must be written as '' or the
                ' insert for that row fails.
                z(1) = "'Einstellungslink1','Einrichtungen','aktiv',NULL"
                z(2) = "'Einstellungslink2','Kampagnen','aktiv',NULL"
                z(3) = "'Einstellungslink3','Spendenarten','aktiv',NULL"
                z(4) = "'Einstellungslink4','Spendenzwecke','aktiv',NULL"
                z(5) = "'Einstellungslink5','Veranstaltungen','aktiv',NULL"
                z(6) = "'Einstellungslink6','Zahlungsarten','aktiv',NULL"
                z(7) = "'Einstellungslink7','Konfiguration','aktiv',NULL"
                z(8) = "'Einstellungslink8','Artikel','aktiv',NULL"
                z(9) = "'Einstellungslink9','Kategorien','aktiv',NULL"
                z(10) = "'Einstellungslink10','Benutzerfilter','aktiv',NULL"
                ' The Kontaktlink aliases store the bars and the blanks beside them as part of the
                ' text. A comparison with the bare word, such as 'Spenden', does not match '|
                ' Spenden |'.
                z(11) = "'Kontaktlink1','| Kurse/Veranstaltungen |','aktiv',NULL"
                z(12) = "'Kontaktlink2','| Spenden |','aktiv',NULL"
                z(13) = "'Kontaktlink3','| Mitgliedschaft |','aktiv',NULL"
                z(14) = "'Kontaktlink4','| Ausbildung |','aktiv',NULL"
                z(15) = "'Kontaktlink5','| Rechnungen |','aktiv',NULL"
                z(16) = "'Kontaktlink6','| Zahlungsdaten |','aktiv',NULL"
                z(17) = "'Kontaktlink7','| Weitere Infos |','aktiv',NULL"
                ' A backslash is doubled because the server unescapes string literals.
                ' 'C:\\Dokumente_PeldaTec\\' is stored as C:\Dokumente_PeldaTec\, and a single
                ' backslash would be dropped or would combine with the next character.
                z(18) = "'Kontaktlink8','| Anlagen |','aktiv','C:\\Dokumente_PeldaTec\\'"
                z(19) = "'Auswertungslink1','Firmenspenden','aktiv',NULL"
                z(20) = "'Auswertungslink2','Privatspenden','aktiv',NULL"
                z(21) = "'Auswertungslink3','Teilnehmer Kurse/VA','aktiv',NULL"
                z(22) = "'Auswertungslink4','Rechnungsliste','aktiv',NULL"
                z(23) = "'Auswertungslink5','Mitgliederliste','aktiv',NULL"
                z(24) = "'Auswertungslink6','Verkaufstatistik','aktiv',NULL"
                z(25) = "'Auswertungslink7','Umsätze Ausbildung','aktiv',NULL"
                z(26) = "'Auswertungslink8','Austritte','aktiv',NULL"
                z(27) = "'Auswertungslink9','Beitragseinzüge','aktiv',NULL"
                z(28) = "'Auswertungslink10','Beitragsrechnungen','aktiv',NULL"
                z(29) = "'Auswertungslink11','Lagerliste','aktiv',NULL"
                z(30) = "'Auswertungslink12','Dauerspenden','aktiv',NULL"
                z(31) = "'Auswertungslink13','Spendenstatistik','aktiv',NULL"
                z(32) = "'Auswertungslink14','Spendenstatistik mtl','aktiv',NULL"
                z(33) = "'Auswertungslink15','Spendenaufrufe','aktiv',NULL"
                z(34) = "'Auswertungslink16','Kontaktliste','aktiv',NULL"
                z(35) = "'Auswertungslink17','Beitragsliste','aktiv',NULL"
                ' The entries marked 'n.a.' are 'gesperrt' in every assignment. They keep ids 36
                ' and 37 occupied, so the ids of all later entries are the same in each edition.
                z(36) = "'Auswertungslink18','n.a.','gesperrt',NULL"
                z(37) = "'Auswertungslink19','n.a.','gesperrt',NULL"
                ' The docpath here is the bracketed text itself, not an address. The entry is
                ' 'gesperrt' in all four assignments.
                z(38) = "'Auswertungslink20','PLZ-Suche','gesperrt','[Webadresse eingeben]'"
                z(39) = "'Textverarbeitungslink1','n.a.','gesperrt',NULL"
                z(40) = "'Textverarbeitungslink2','n.a.','gesperrt',NULL"
                ' Textverarbeitungslink3 to 7 point at a Leer.docx file. Each doubled backslash in
                ' the literal is stored as a single one, so the stored path has ordinary single
                ' separators.
                z(41) = "'Textverarbeitungslink3','Begrüßung Mitgl.','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                z(42) = "'Textverarbeitungslink4','Ende Mitgl.','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                z(43) = "'Textverarbeitungslink5','Allgemein','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                z(44) = "'Textverarbeitungslink6','Serienbriefe Spenden','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Leer.docx'"
                z(45) = "'Textverarbeitungslink7','Serienbriefe Gesamt','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                z(46) = "'Textverarbeitungslink8','n.a.','gesperrt',NULL"
                z(47) = "'Textverarbeitungslink9','n.a.','gesperrt',NULL"
                z(48) = "'Textverarbeitungslink10','n.a.','gesperrt',NULL"
                z(49) = "'Textverarbeitungslink11','Word','gesperrt',NULL"
                ' The default assignment and the third edition block both store 'PELDATEC' here,
                ' so the Lizenz row alone does not tell those two apart; the Status values of the
                ' other rows do. The docpath of this row is a folder ending in a backslash.
                z(50) = "'Lizenz','PELDATEC','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\'"
                z(51) = "'AppName','Kontakt-','aktiv',NULL"
                ' The logo path is kept in Alias_Inhalt, not in docpath. After unescaping it
                ' starts with a single backslash and names no drive letter. The Briefkopf entries
                ' further down keep their image paths in docpath instead.
                z(52) = "'AppLogo','\\images\\renverel_logo.png','aktiv',NULL"
                z(53) = "'FormName','Kontaktmanagement','aktiv',NULL"
                ' Vorlage1 to Vorlage3 name .docx files by full path. The stored values contain
                ' spaces and, for Vorlage3, an 'ä'; both are kept as plain text in the nvarchar
                ' docpath.
                z(54) = "'Vorlage1','Dank Einzelspende','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Einzelspender.docx'"
                z(55) = "'Vorlage2','Dank Dauerspende','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Dauerspender.docx'"
                z(56) = "'Vorlage3','Spendenbeschg.','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Bestätigung über Geldzuwendungen.docx'"
                ' Exportpfad, Importpfad and Scanpfad keep Alias_Inhalt NULL and store a folder in
                ' docpath. Each folder ends in a backslash, so a file name can be appended
                ' directly to the stored value.
                z(57) = "'Exportpfad',NULL,'aktiv','C:\\PeldaTec-Export\\'"
                z(58) = "'Importpfad',NULL,'aktiv','C:\\PeldaTec-Import\\'"
                z(59) = "'Scanpfad',NULL,'aktiv','C:\\PeldaTec-Scan\\'"
                ' In the default assignment both tax rates start at '0,00'. Only the first edition
                ' block changes MWST19.
                z(60) = "'MWST19','0,00','aktiv',NULL"
                z(61) = "'MWST7','0,00','aktiv',NULL"
                ' The mail settings from smtphost to mailname and the address lines from adrstr to
                ' adrfax are identical in the default and in all three edition blocks. The edition
                ' chosen never changes them.
                z(62) = "'smtphost','smtp.office365.com','aktiv',NULL"
                z(63) = "'smtpuser','info@mustername.de','aktiv',NULL"
                z(64) = "'smtppass','Musterpasswort$2025#','aktiv',NULL"
                z(65) = "'smtpkopie','mitarbeiter@mustername.de','aktiv',NULL"
                z(66) = "'smtpfrom','info@mustername.de','aktiv',NULL"
                z(67) = "'mailadresse','kontakt@mustername.de','aktiv',NULL"
                z(68) = "'mailname','Mustername','aktiv',NULL"
                z(69) = "'adrstr','Musterstraße 99','aktiv',NULL"
                z(70) = "'adrort','99999 Musterstadt','aktiv',NULL"
                z(71) = "'adrtel','Tel. 99999-9999','aktiv',NULL"
                z(72) = "'adrfax','Fax 99999-9999','aktiv',NULL"
                ' Null is the same SQL keyword as NULL in any letter case. So Alias_Inhalt is NULL
                ' for this entry and for the following letter entries, which carry their value in
                ' docpath.
                z(73) = "'Briefkopf_oben',Null,'aktiv','\\images\\Briefkopf_oben.jpg'"
                z(74) = "'Brieffuss_unten',Null,'aktiv','\\images\\Brieffuss_unten.jpg'"
                z(75) = "'Brief_oben_rechts',Null,'aktiv','\\images\\Brief_oben_rechts.jpg'"
                ' From Brief_absender on, the value in docpath is sentence text, not a path.
                ' docpath's 255 characters leave room for each of these sentences.
                z(76) = "'Brief_absender',Null,'aktiv','Mustername, Musterstraße 99, 99999 Musterstadt'"
                z(77) = "'Brief_dsgvo',Null,'aktiv','Information zum Datenschutz finden Sie unter https://mustername.de/privacy-policy/'"
                ' Brief_postentext1 differs by edition. The first edition block replaces this
                ' sentence with one of its own, while the default and the other two blocks keep
                ' this one.
                z(78) = "'Brief_postentext1',Null,'aktiv','Gemäß § 19 UstG wird keine Umsatzsteuer berechnet.'"
                z(79) = "'Brief_postentext2',Null,'aktiv','Bei Fragen wenden Sie sich bitte an unser Büro.'"
                z(80) = "'Brief_zahlung1',Null,'aktiv','Das Leistungs-/Lieferdatum entspricht dem Rechnungsdatum, sofern nichts anderes vermerkt ist.'"
                z(81) = "'Brief_zahlung2',Null,'aktiv','Zahlungsbedingungen: 8 Tage netto'"

                ' z(82) to z(84) continue the Einstellungslink series with numbers 11 to 13, but
                ' they get ids 82 to 84. Ids 1 to 10 hold the first ten links, so the number in a
                ' Name does not predict its id.
                z(82) = "'Einstellungslink11','Bundles','aktiv',NULL"
                z(83) = "'Einstellungslink12','Mitgliedsarten','aktiv',NULL"
                z(84) = "'Einstellungslink13','Produktgruppen','aktiv',NULL"

                ' The checkbox sets entries 85 and 86 here and again inside each edition block, so
                ' its choice holds whichever edition is selected.
                If RadCheckBox1.Checked = True Then
                    z(85) = "'Dokumentenmanagement','digital','aktiv',NULL"
                    z(86) = "'Einstellungslink14','Vorlagen','aktiv',NULL"
                Else
                    z(85) = "'Dokumentenmanagement','digital','gesperrt',NULL"
                    z(86) = "'Einstellungslink14','Vorlagen','gesperrt',NULL"
                End If

                ' In the default assignment z(87) is 'aktiv' and z(88) 'gesperrt'. Each edition
                ' block sets both of them again.
                z(87) = "'RENVEREL_AI_SERVICE_URL','Chat-GPT 5-5','aktiv',NULL"
                z(88) = "'E-Rechnungsformat','ZUGFeRD','gesperrt',NULL"


                ' The three edition blocks are separate Ifs, each of which reassigns all 88
                ' entries. If the selected text matches none of them, the defaults above stay in
                ' place, with Lizenz 'PELDATEC'. The texts must match the dropdown items exactly.
                ' If nothing is selected, SelectedItem is Nothing and this line throws. The Catch
                ' then reports it, and every table created so far remains.
                If RadDropDownList3.SelectedItem.Text = "Kunden-/Artikelverwaltung, Fakturierung" Then

                    ' Compared with the default, this edition locks settings links 1 to 6 and 9,
                    ' and the contact links for courses, donations, membership, training and
                    ' payment data. It also locks every report except the invoice list, sales
                    ' statistics, stock list and contact list. Konfiguration, Artikel and
                    ' Benutzerfilter stay 'aktiv'.
                    z(1) = "'Einstellungslink1','Einrichtungen','gesperrt',NULL"
                    z(2) = "'Einstellungslink2','Kampagnen','gesperrt',NULL"
                    z(3) = "'Einstellungslink3','Spendenarten','gesperrt',NULL"
                    z(4) = "'Einstellungslink4','Spendenzwecke','gesperrt',NULL"
                    z(5) = "'Einstellungslink5','Veranstaltungen','gesperrt',NULL"
                    z(6) = "'Einstellungslink6','Zahlungsarten','gesperrt',NULL"
                    z(7) = "'Einstellungslink7','Konfiguration','aktiv',NULL"
                    z(8) = "'Einstellungslink8','Artikel','aktiv',NULL"
                    z(9) = "'Einstellungslink9','Kategorien','gesperrt',NULL"
                    z(10) = "'Einstellungslink10','Benutzerfilter','aktiv',NULL"
                    z(11) = "'Kontaktlink1','| Kurse/Veranstaltungen |','gesperrt',NULL"
                    z(12) = "'Kontaktlink2','| Spenden |','gesperrt',NULL"
                    z(13) = "'Kontaktlink3','| Mitgliedschaft |','gesperrt',NULL"
                    z(14) = "'Kontaktlink4','| Ausbildung |','gesperrt',NULL"
                    ' Only this edition renames the invoice contact link to '| Angebote/Rechnungen
                    ' |' and the invoice report to 'Agb.-/Rechnungsliste'. A lookup by alias text
                    ' therefore finds a different string in this edition, while the Name column is
                    ' the same in every edition.
                    z(15) = "'Kontaktlink5','| Angebote/Rechnungen |','aktiv',NULL"
                    z(16) = "'Kontaktlink6','| Zahlungsdaten |','gesperrt',NULL"
                    z(17) = "'Kontaktlink7','| Weitere Infos |','aktiv',NULL"
                    z(18) = "'Kontaktlink8','| Anlagen |','aktiv','C:\\Dokumente_PeldaTec\\'"
                    z(19) = "'Auswertungslink1','Firmenspenden','gesperrt',NULL"
                    z(20) = "'Auswertungslink2','Privatspenden','gesperrt',NULL"
                    z(21) = "'Auswertungslink3','Teilnehmer Kurse/VA','gesperrt',NULL"
                    z(22) = "'Auswertungslink4','Agb.-/Rechnungsliste','aktiv',NULL"
                    z(23) = "'Auswertungslink5','Mitgliederliste','gesperrt',NULL"
                    z(24) = "'Auswertungslink6','Verkaufstatistik','aktiv',NULL"
                    z(25) = "'Auswertungslink7','Umsätze Ausbildung','gesperrt',NULL"
                    z(26) = "'Auswertungslink8','Austritte','gesperrt',NULL"
                    z(27) = "'Auswertungslink9','Beitragseinzüge','gesperrt',NULL"
                    z(28) = "'Auswertungslink10','Beitragsrechnungen','gesperrt',NULL"
                    z(29) = "'Auswertungslink11','Lagerliste','aktiv',NULL"
                    z(30) = "'Auswertungslink12','Dauerspenden','gesperrt',NULL"
                    z(31) = "'Auswertungslink13','Spendenstatistik','gesperrt',NULL"
                    z(32) = "'Auswertungslink14','Spendenstatistik mtl','gesperrt',NULL"
                    z(33) = "'Auswertungslink15','Spendenaufrufe','gesperrt',NULL"
                    z(34) = "'Auswertungslink16','Kontaktliste','aktiv',NULL"
                    ' All three edition blocks use 'Beiträge-/Dauerspenden' for Auswertungslink17.
                    ' Only the default assignment keeps 'Beitragsliste'.
                    z(35) = "'Auswertungslink17','Beiträge-/Dauerspenden','gesperrt',NULL"
                    z(36) = "'Auswertungslink18','n.a.','gesperrt',NULL"
                    z(37) = "'Auswertungslink19','n.a.','gesperrt',NULL"
                    z(38) = "'Auswertungslink20','PLZ-Suche','gesperrt','[Webadresse eingeben]'"
                    z(39) = "'Textverarbeitungslink1','n.a.','gesperrt',NULL"
                    z(40) = "'Textverarbeitungslink2','n.a.','gesperrt',NULL"
                    z(41) = "'Textverarbeitungslink3','Begrüßung Mitgl.','gesperrt','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(42) = "'Textverarbeitungslink4','Ende Mitgl.','gesperrt','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(43) = "'Textverarbeitungslink5','Allgemein','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(44) = "'Textverarbeitungslink6','Serienbriefe Spenden','gesperrt','C:\\PeldaTec-Vorlagen_Spenden\\Leer.docx'"
                    ' Likewise, all three edition blocks name Textverarbeitungslink7
                    ' 'Serienbriefe', while the default assignment uses 'Serienbriefe Gesamt'.
                    z(45) = "'Textverarbeitungslink7','Serienbriefe','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(46) = "'Textverarbeitungslink8','n.a.','gesperrt',NULL"
                    z(47) = "'Textverarbeitungslink9','n.a.','gesperrt',NULL"
                    z(48) = "'Textverarbeitungslink10','n.a.','gesperrt',NULL"
                    z(49) = "'Textverarbeitungslink11','Word','gesperrt',NULL"
                    ' 'BDPFAKT' in the Lizenz row marks this edition in the stored configuration.
                    ' The docpath is the same folder in every assignment.
                    z(50) = "'Lizenz','BDPFAKT','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\'"
                    z(51) = "'AppName','Kontakt-','aktiv',NULL"
                    z(52) = "'AppLogo','\\images\\renverel_logo.png','aktiv',NULL"
                    z(53) = "'FormName','Kontaktmanagement','aktiv',NULL"
                    z(54) = "'Vorlage1','Dank Einzelspende','gesperrt','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Einzelspender.docx'"
                    z(55) = "'Vorlage2','Dank Dauerspende','gesperrt','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Dauerspender.docx'"
                    z(56) = "'Vorlage3','Spendenbeschg.','gesperrt','C:\\PeldaTec-Vorlagen_Spenden\\Bestätigung über Geldzuwendungen.docx'"
                    z(57) = "'Exportpfad',NULL,'aktiv','C:\\PeldaTec-Export\\'"
                    z(58) = "'Importpfad',NULL,'aktiv','C:\\PeldaTec-Import\\'"
                    z(59) = "'Scanpfad',NULL,'aktiv','C:\\PeldaTec-Scan\\'"
                    ' Percentages are stored as text with a decimal comma, as in '19,00'. Only
                    ' this edition starts with 19,00 in MWST19. Code that reads the value must
                    ' parse the comma.
                    z(60) = "'MWST19','19,00','aktiv',NULL"
                    z(61) = "'MWST7','0,00','aktiv',NULL"
                    z(62) = "'smtphost','smtp.office365.com','aktiv',NULL"
                    z(63) = "'smtpuser','info@mustername.de','aktiv',NULL"
                    z(64) = "'smtppass','Musterpasswort$2025#','aktiv',NULL"
                    z(65) = "'smtpkopie','mitarbeiter@mustername.de','aktiv',NULL"
                    z(66) = "'smtpfrom','info@mustername.de','aktiv',NULL"
                    z(67) = "'mailadresse','kontakt@mustername.de','aktiv',NULL"
                    z(68) = "'mailname','Mustername','aktiv',NULL"
                    z(69) = "'adrstr','Musterstraße 99','aktiv',NULL"
                    z(70) = "'adrort','99999 Musterstadt','aktiv',NULL"
                    z(71) = "'adrtel','Tel. 99999-9999','aktiv',NULL"
                    z(72) = "'adrfax','Fax 99999-9999','aktiv',NULL"
                    z(73) = "'Briefkopf_oben',Null,'aktiv','\\images\\Briefkopf_oben.jpg'"
                    z(74) = "'Brieffuss_unten',Null,'aktiv','\\images\\Brieffuss_unten.jpg'"
                    z(75) = "'Brief_oben_rechts',Null,'aktiv','\\images\\Brief_oben_rechts.jpg'"
                    z(76) = "'Brief_absender',Null,'aktiv','Mustername, Musterstraße 99, 99999 Musterstadt'"
                    z(77) = "'Brief_dsgvo',Null,'aktiv','Information zum Datenschutz finden Sie unter https://mustername.de/privacy-policy/'"
                    z(78) = "'Brief_postentext1',Null,'aktiv','Es gelten unsere Allgemeinen Geschäftsbedingungen'"
                    z(79) = "'Brief_postentext2',Null,'aktiv','Bei Fragen wenden Sie sich bitte an unser Büro.'"
                    z(80) = "'Brief_zahlung1',Null,'aktiv','Das Leistungs-/Lieferdatum entspricht dem Rechnungsdatum, sofern nichts anderes vermerkt ist.'"
                    z(81) = "'Brief_zahlung2',Null,'aktiv','Zahlungsbedingungen: 8 Tage netto'"

                    z(82) = "'Einstellungslink11','Bundles','aktiv',NULL"
                    ' Mitgliedsarten is locked in this edition and in the donation edition.
                    ' Bundles and Produktgruppen stay 'aktiv' here.
                    z(83) = "'Einstellungslink12','Mitgliedsarten','gesperrt',NULL"
                    z(84) = "'Einstellungslink13','Produktgruppen','aktiv',NULL"

                    If RadCheckBox1.Checked = True Then
                        z(85) = "'Dokumentenmanagement','digital','aktiv',NULL"
                        z(86) = "'Einstellungslink14','Vorlagen','aktiv',NULL"
                    Else
                        z(85) = "'Dokumentenmanagement','digital','gesperrt',NULL"
                        z(86) = "'Einstellungslink14','Vorlagen','gesperrt',NULL"
                    End If

                    z(87) = "'RENVEREL_AI_SERVICE_URL','Chat-GPT 5-5','aktiv',NULL"
                    ' This edition and the membership edition set E-Rechnungsformat to 'aktiv'.
                    ' The default and the donation edition leave it 'gesperrt'.
                    z(88) = "'E-Rechnungsformat','ZUGFeRD','aktiv',NULL"

                End If

                ' This edition renames Kontaktlink3 to '| Dauerspenden |' and sets Lizenz to
                ' 'BDPSPENDE'. Article, invoice and membership entries start as 'gesperrt'.
                If RadDropDownList3.SelectedItem.Text = "Kunden- und Spendenverwaltung" Then
                    z(1) = "'Einstellungslink1','Einrichtungen','aktiv',NULL"
                    z(2) = "'Einstellungslink2','Kampagnen','aktiv',NULL"
                    z(3) = "'Einstellungslink3','Spendenarten','aktiv',NULL"
                    z(4) = "'Einstellungslink4','Spendenzwecke','aktiv',NULL"
                    z(5) = "'Einstellungslink5','Veranstaltungen','gesperrt',NULL"
                    z(6) = "'Einstellungslink6','Zahlungsarten','aktiv',NULL"
                    z(7) = "'Einstellungslink7','Konfiguration','aktiv',NULL"
                    z(8) = "'Einstellungslink8','Artikel','gesperrt',NULL"
                    z(9) = "'Einstellungslink9','Kategorien','aktiv',NULL"
                    z(10) = "'Einstellungslink10','Benutzerfilter','aktiv',NULL"
                    z(11) = "'Kontaktlink1','| Kurse/Veranstaltungen |','gesperrt',NULL"
                    z(12) = "'Kontaktlink2','| Spenden |','aktiv',NULL"
                    ' Only this edition gives Kontaktlink3 the alias '| Dauerspenden |'. Every
                    ' other assignment keeps '| Mitgliedschaft |' under the same Name.
                    z(13) = "'Kontaktlink3','| Dauerspenden |','aktiv',NULL"
                    z(14) = "'Kontaktlink4','| Ausbildung |','gesperrt',NULL"
                    z(15) = "'Kontaktlink5','| Rechnungen |','gesperrt',NULL"
                    z(16) = "'Kontaktlink6','| Zahlungsdaten |','aktiv',NULL"
                    z(17) = "'Kontaktlink7','| Weitere Infos |','aktiv',NULL"
                    z(18) = "'Kontaktlink8','| Anlagen |','aktiv','C:\\Dokumente_PeldaTec\\'"
                    z(19) = "'Auswertungslink1','Firmenspenden','aktiv',NULL"
                    z(20) = "'Auswertungslink2','Privatspenden','aktiv',NULL"
                    z(21) = "'Auswertungslink3','Teilnehmer Kurse/VA','gesperrt',NULL"
                    z(22) = "'Auswertungslink4','Rechnungsliste','gesperrt',NULL"
                    z(23) = "'Auswertungslink5','Mitgliederliste','gesperrt',NULL"
                    z(24) = "'Auswertungslink6','Verkaufstatistik','gesperrt',NULL"
                    z(25) = "'Auswertungslink7','Umsätze Ausbildung','gesperrt',NULL"
                    z(26) = "'Auswertungslink8','Austritte','gesperrt',NULL"
                    z(27) = "'Auswertungslink9','Beitragseinzüge','gesperrt',NULL"
                    z(28) = "'Auswertungslink10','Beitragsrechnungen','gesperrt',NULL"
                    z(29) = "'Auswertungslink11','Lagerliste','gesperrt',NULL"
                    ' Auswertungslink12 is 'aktiv' here and in the default, but 'gesperrt' in the
                    ' other two editions.
                    z(30) = "'Auswertungslink12','Dauerspenden','aktiv',NULL"
                    z(31) = "'Auswertungslink13','Spendenstatistik','aktiv',NULL"
                    z(32) = "'Auswertungslink14','Spendenstatistik mtl','aktiv',NULL"
                    z(33) = "'Auswertungslink15','Spendenaufrufe','aktiv',NULL"
                    z(34) = "'Auswertungslink16','Kontaktliste','aktiv',NULL"
                    z(35) = "'Auswertungslink17','Beiträge-/Dauerspenden','gesperrt',NULL"
                    z(36) = "'Auswertungslink18','n.a.','gesperrt',NULL"
                    z(37) = "'Auswertungslink19','n.a.','gesperrt',NULL"
                    z(38) = "'Auswertungslink20','PLZ-Suche','gesperrt','[Webadresse eingeben]'"
                    z(39) = "'Textverarbeitungslink1','n.a.','gesperrt',NULL"
                    z(40) = "'Textverarbeitungslink2','n.a.','gesperrt',NULL"
                    z(41) = "'Textverarbeitungslink3','Begrüßung Mitgl.','gesperrt','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(42) = "'Textverarbeitungslink4','Ende Mitgl.','gesperrt','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(43) = "'Textverarbeitungslink5','Allgemein','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(44) = "'Textverarbeitungslink6','Serienbriefe Spenden','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Leer.docx'"
                    z(45) = "'Textverarbeitungslink7','Serienbriefe','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(46) = "'Textverarbeitungslink8','n.a.','gesperrt',NULL"
                    z(47) = "'Textverarbeitungslink9','n.a.','gesperrt',NULL"
                    z(48) = "'Textverarbeitungslink10','n.a.','gesperrt',NULL"
                    z(49) = "'Textverarbeitungslink11','Word','gesperrt',NULL"
                    z(50) = "'Lizenz','BDPSPENDE','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\'"
                    z(51) = "'AppName','Kontakt-','aktiv',NULL"
                    z(52) = "'AppLogo','\\images\\renverel_logo.png','aktiv',NULL"
                    z(53) = "'FormName','Kontaktmanagement','aktiv',NULL"
                    z(54) = "'Vorlage1','Dank Einzelspende','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Einzelspender.docx'"
                    z(55) = "'Vorlage2','Dank Dauerspende','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Dauerspender.docx'"
                    z(56) = "'Vorlage3','Spendenbeschg.','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Bestätigung über Geldzuwendungen.docx'"
                    z(57) = "'Exportpfad',NULL,'aktiv','C:\\PeldaTec-Export\\'"
                    z(58) = "'Importpfad',NULL,'aktiv','C:\\PeldaTec-Import\\'"
                    z(59) = "'Scanpfad',NULL,'aktiv','C:\\PeldaTec-Scan\\'"
                    z(60) = "'MWST19','0,00','aktiv',NULL"
                    z(61) = "'MWST7','0,00','aktiv',NULL"
                    z(62) = "'smtphost','smtp.office365.com','aktiv',NULL"
                    z(63) = "'smtpuser','info@mustername.de','aktiv',NULL"
                    z(64) = "'smtppass','Musterpasswort$2025#','aktiv',NULL"
                    z(65) = "'smtpkopie','mitarbeiter@mustername.de','aktiv',NULL"
                    z(66) = "'smtpfrom','info@mustername.de','aktiv',NULL"
                    z(67) = "'mailadresse','kontakt@mustername.de','aktiv',NULL"
                    z(68) = "'mailname','Mustername','aktiv',NULL"
                    z(69) = "'adrstr','Musterstraße 99','aktiv',NULL"
                    z(70) = "'adrort','99999 Musterstadt','aktiv',NULL"
                    z(71) = "'adrtel','Tel. 99999-9999','aktiv',NULL"
                    z(72) = "'adrfax','Fax 99999-9999','aktiv',NULL"
                    z(73) = "'Briefkopf_oben',Null,'aktiv','\\images\\Briefkopf_oben.jpg'"
                    z(74) = "'Brieffuss_unten',Null,'aktiv','\\images\\Brieffuss_unten.jpg'"
                    z(75) = "'Brief_oben_rechts',Null,'aktiv','\\images\\Brief_oben_rechts.jpg'"
                    z(76) = "'Brief_absender',Null,'aktiv','Mustername, Musterstraße 99, 99999 Musterstadt'"
                    z(77) = "'Brief_dsgvo',Null,'aktiv','Information zum Datenschutz finden Sie unter https://mustername.de/privacy-policy/'"
                    z(78) = "'Brief_postentext1',Null,'aktiv','Gemäß § 19 UstG wird keine Umsatzsteuer berechnet.'"
                    z(79) = "'Brief_postentext2',Null,'aktiv','Bei Fragen wenden Sie sich bitte an unser Büro.'"
                    z(80) = "'Brief_zahlung1',Null,'aktiv','Das Leistungs-/Lieferdatum entspricht dem Rechnungsdatum, sofern nichts anderes vermerkt ist.'"
                    z(81) = "'Brief_zahlung2',Null,'aktiv','Zahlungsbedingungen: 8 Tage netto'"

                    ' Only this edition locks all three of Bundles, Mitgliedsarten and
                    ' Produktgruppen.
                    z(82) = "'Einstellungslink11','Bundles','gesperrt',NULL"
                    z(83) = "'Einstellungslink12','Mitgliedsarten','gesperrt',NULL"
                    z(84) = "'Einstellungslink13','Produktgruppen','gesperrt',NULL"

                    If RadCheckBox1.Checked = True Then
                        z(85) = "'Dokumentenmanagement','digital','aktiv',NULL"
                        z(86) = "'Einstellungslink14','Vorlagen','aktiv',NULL"
                    Else
                        z(85) = "'Dokumentenmanagement','digital','gesperrt',NULL"
                        z(86) = "'Einstellungslink14','Vorlagen','gesperrt',NULL"
                    End If

                    z(87) = "'RENVEREL_AI_SERVICE_URL','Chat-GPT 5-5','aktiv',NULL"
                    z(88) = "'E-Rechnungsformat','ZUGFeRD','gesperrt',NULL"

                End If

                ' This edition enables memberships, events and invoices, and sets
                ' E-Rechnungsformat to 'aktiv' and RENVEREL_AI_SERVICE_URL to 'gesperrt'.
                If RadDropDownList3.SelectedItem.Text = "Mitglieder-/Beiträge, Spenden/Artikel/Veranstaltungen" Then
                    ' Compared with the default assignment, this block locks the training contact
                    ' link and the training report and the Dauerspenden report. It renames
                    ' Auswertungslink17 and Textverarbeitungslink7, gives Textverarbeitungslink11
                    ' a docpath, and swaps the statuses of z(87) and z(88).
                    z(1) = "'Einstellungslink1','Einrichtungen','aktiv',NULL"
                    z(2) = "'Einstellungslink2','Kampagnen','aktiv',NULL"
                    z(3) = "'Einstellungslink3','Spendenarten','aktiv',NULL"
                    z(4) = "'Einstellungslink4','Spendenzwecke','aktiv',NULL"
                    z(5) = "'Einstellungslink5','Veranstaltungen','aktiv',NULL"
                    z(6) = "'Einstellungslink6','Zahlungsarten','aktiv',NULL"
                    z(7) = "'Einstellungslink7','Konfiguration','aktiv',NULL"
                    z(8) = "'Einstellungslink8','Artikel','aktiv',NULL"
                    z(9) = "'Einstellungslink9','Kategorien','aktiv',NULL"
                    z(10) = "'Einstellungslink10','Benutzerfilter','aktiv',NULL"
                    z(11) = "'Kontaktlink1','| Kurse/Veranstaltungen |','aktiv',NULL"
                    z(12) = "'Kontaktlink2','| Spenden |','aktiv',NULL"
                    z(13) = "'Kontaktlink3','| Mitgliedschaft |','aktiv',NULL"
                    z(14) = "'Kontaktlink4','| Ausbildung |','gesperrt',NULL"
                    z(15) = "'Kontaktlink5','| Rechnungen |','aktiv',NULL"
                    z(16) = "'Kontaktlink6','| Zahlungsdaten |','aktiv',NULL"
                    z(17) = "'Kontaktlink7','| Weitere Infos |','aktiv',NULL"
                    z(18) = "'Kontaktlink8','| Anlagen |','aktiv','C:\\Dokumente_PeldaTec\\'"
                    z(19) = "'Auswertungslink1','Firmenspenden','aktiv',NULL"
                    z(20) = "'Auswertungslink2','Privatspenden','aktiv',NULL"
                    z(21) = "'Auswertungslink3','Teilnehmer Kurse/VA','aktiv',NULL"
                    z(22) = "'Auswertungslink4','Rechnungsliste','aktiv',NULL"
                    z(23) = "'Auswertungslink5','Mitgliederliste','aktiv',NULL"
                    z(24) = "'Auswertungslink6','Verkaufstatistik','aktiv',NULL"
                    z(25) = "'Auswertungslink7','Umsätze Ausbildung','gesperrt',NULL"
                    z(26) = "'Auswertungslink8','Austritte','aktiv',NULL"
                    z(27) = "'Auswertungslink9','Beitragseinzüge','aktiv',NULL"
                    z(28) = "'Auswertungslink10','Beitragsrechnungen','aktiv',NULL"
                    z(29) = "'Auswertungslink11','Lagerliste','aktiv',NULL"
                    z(30) = "'Auswertungslink12','Dauerspenden','gesperrt',NULL"
                    z(31) = "'Auswertungslink13','Spendenstatistik','aktiv',NULL"
                    z(32) = "'Auswertungslink14','Spendenstatistik mtl','aktiv',NULL"
                    z(33) = "'Auswertungslink15','Spendenaufrufe','aktiv',NULL"
                    z(34) = "'Auswertungslink16','Kontaktliste','aktiv',NULL"
                    z(35) = "'Auswertungslink17','Beiträge-/Dauerspenden','aktiv',NULL"
                    z(36) = "'Auswertungslink18','n.a.','gesperrt',NULL"
                    z(37) = "'Auswertungslink19','n.a.','gesperrt',NULL"
                    z(38) = "'Auswertungslink20','PLZ-Suche','gesperrt','[Webadresse eingeben]'"
                    z(39) = "'Textverarbeitungslink1','n.a.','gesperrt',NULL"
                    z(40) = "'Textverarbeitungslink2','n.a.','gesperrt',NULL"
                    z(41) = "'Textverarbeitungslink3','Begrüßung Mitgl.','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(42) = "'Textverarbeitungslink4','Ende Mitgl.','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(43) = "'Textverarbeitungslink5','Allgemein','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(44) = "'Textverarbeitungslink6','Serienbriefe Spenden','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Leer.docx'"
                    z(45) = "'Textverarbeitungslink7','Serienbriefe','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    z(46) = "'Textverarbeitungslink8','n.a.','gesperrt',NULL"
                    z(47) = "'Textverarbeitungslink9','n.a.','gesperrt',NULL"
                    z(48) = "'Textverarbeitungslink10','n.a.','gesperrt',NULL"
                    ' Only this block gives Textverarbeitungslink11 a docpath. The entry is
                    ' 'gesperrt' in every assignment.
                    z(49) = "'Textverarbeitungslink11','Word','gesperrt','C:\\PeldaTec-Vorlagen_Allgemein\\Leer.docx'"
                    ' This block writes the same Lizenz value as the default assignment. When the
                    ' selected text matches none of the three blocks, the Lizenz row therefore
                    ' reads the same as it does for this edition.
                    z(50) = "'Lizenz','PELDATEC','aktiv','C:\\PeldaTec-Vorlagen_Allgemein\\'"
                    z(51) = "'AppName','Kontakt-','aktiv',NULL"
                    z(52) = "'AppLogo','\\images\\renverel_logo.png','aktiv',NULL"
                    z(53) = "'FormName','Kontaktmanagement','aktiv',NULL"
                    z(54) = "'Vorlage1','Dank Einzelspende','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Einzelspender.docx'"
                    z(55) = "'Vorlage2','Dank Dauerspende','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Dankschreiben Dauerspender.docx'"
                    z(56) = "'Vorlage3','Spendenbeschg.','aktiv','C:\\PeldaTec-Vorlagen_Spenden\\Bestätigung über Geldzuwendungen.docx'"
                    z(57) = "'Exportpfad',NULL,'aktiv','C:\\PeldaTec-Export\\'"
                    z(58) = "'Importpfad',NULL,'aktiv','C:\\PeldaTec-Import\\'"
                    z(59) = "'Scanpfad',NULL,'aktiv','C:\\PeldaTec-Scan\\'"
                    z(60) = "'MWST19','0,00','aktiv',NULL"
                    z(61) = "'MWST7','0,00','aktiv',NULL"
                    z(62) = "'smtphost','smtp.office365.com','aktiv',NULL"
                    z(63) = "'smtpuser','info@mustername.de','aktiv',NULL"
                    z(64) = "'smtppass','Musterpasswort$2025#','aktiv',NULL"
                    z(65) = "'smtpkopie','mitarbeiter@mustername.de','aktiv',NULL"
                    z(66) = "'smtpfrom','info@mustername.de','aktiv',NULL"
                    z(67) = "'mailadresse','kontakt@mustername.de','aktiv',NULL"
                    z(68) = "'mailname','Mustername','aktiv',NULL"
                    z(69) = "'adrstr','Musterstraße 99','aktiv',NULL"
                    z(70) = "'adrort','99999 Musterstadt','aktiv',NULL"
                    z(71) = "'adrtel','Tel. 99999-9999','aktiv',NULL"
                    z(72) = "'adrfax','Fax 99999-9999','aktiv',NULL"
                    z(73) = "'Briefkopf_oben',Null,'aktiv','\\images\\Briefkopf_oben.jpg'"
                    z(74) = "'Brieffuss_unten',Null,'aktiv','\\images\\Brieffuss_unten.jpg'"
                    z(75) = "'Brief_oben_rechts',Null,'aktiv','\\images\\Brief_oben_rechts.jpg'"
                    z(76) = "'Brief_absender',Null,'aktiv','Mustername, Musterstraße 99, 99999 Musterstadt'"
                    z(77) = "'Brief_dsgvo',Null,'aktiv','Information zum Datenschutz finden Sie unter https://mustername.de/privacy-policy/'"
                    z(78) = "'Brief_postentext1',Null,'aktiv','Gemäß § 19 UstG wird keine Umsatzsteuer berechnet.'"
                    z(79) = "'Brief_postentext2',Null,'aktiv','Bei Fragen wenden Sie sich bitte an unser Büro.'"
                    z(80) = "'Brief_zahlung1',Null,'aktiv','Das Leistungs-/Lieferdatum entspricht dem Rechnungsdatum, sofern nichts anderes vermerkt ist.'"
                    z(81) = "'Brief_zahlung2',Null,'aktiv','Zahlungsbedingungen: 8 Tage netto'"

                    z(82) = "'Einstellungslink11','Bundles','aktiv',NULL"
                    z(83) = "'Einstellungslink12','Mitgliedsarten','aktiv',NULL"
                    z(84) = "'Einstellungslink13','Produktgruppen','aktiv',NULL"

                    If RadCheckBox1.Checked = True Then
                        z(85) = "'Dokumentenmanagement','digital','aktiv',NULL"
                        z(86) = "'Einstellungslink14','Vorlagen','aktiv',NULL"
                    Else
                        z(85) = "'Dokumentenmanagement','digital','gesperrt',NULL"
                        z(86) = "'Einstellungslink14','Vorlagen','gesperrt',NULL"
                    End If

                    z(87) = "'RENVEREL_AI_SERVICE_URL','Chat-GPT 5-5','gesperrt',NULL"
                    z(88) = "'E-Rechnungsformat','ZUGFeRD','aktiv',NULL"

                End If

                For i = 1 To 88
                    ' The id is set explicitly from i, so Konfiguration row n always holds z(n),
                    ' whichever edition was chosen. A syntax error in any entry stops the run at
                    ' that row. Rows with lower ids are already inserted by then.
                    Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Konfiguration (id,Name,Alias_Inhalt,Status,docpath) VALUES(" & i & "," & z(i) & ")"

                    ' For i = 7 in the default assignment, the statement ends in
                    ' VALUES(7,'Einstellungslink7','Konfiguration','aktiv',NULL). The & operator
                    ' turns i into plain digits, so the id goes into the statement without quotes.
                    ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                    If Not ErrorText = "" Then
                        RadMessageBox.Show(Me, "Tabelle Kampagnen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                        Exit Sub
                    End If
                Next

                ' Beginn takes the date of the insert when none is given, through an expression
                ' default in parentheses. The server must support expression defaults, or the
                ' CREATE fails here. The five seeds give Beginn explicitly and use ids 1 to 5,
                ' which the seeded donation refers to.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Kampagnen (id MEDIUMINT NOT NULL AUTO_INCREMENT, Bezeichnung nvarchar(75) NOT NULL,Beschreibung nvarchar(255) NULL, Projektleiter nvarchar(50) NULL, Beginn datetime NOT NULL DEFAULT (CURRENT_DATE()), Ende datetime NULL DEFAULT NULL, Spendenziel float NOT NULL DEFAULT 0.0, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ' Spendenziel is a NOT NULL FLOAT with default 0.0, so an insert must either give
                ' a number or leave the column out. The seeds give 0 for every campaign except the
                ' second, which gets 1000.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Kampagnen kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Projektleiter is written as '' rather than NULL in all five seeds, so a test for
                ' IS NULL does not match them. Ende is NULL in all five, so none of the seeded
                ' campaigns has an end date.
                Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Kampagnen (id, Bezeichnung, Beschreibung, Projektleiter, Beginn, Ende, Spendenziel, Status) VALUES(1,'Einzelspende','Einzelspende von Personen, Firmen etc.','','2025-01-01',Null,0,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kampagnen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Kampagnen (id, Bezeichnung, Beschreibung, Projektleiter, Beginn, Ende, Spendenziel, Status) VALUES(2,'Webspende','Spende über die Webseite','','2025-01-01',Null,1000,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kampagnen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Kampagnen (id, Bezeichnung, Beschreibung, Projektleiter, Beginn, Ende, Spendenziel, Status) VALUES(3,'Datenimport','Spendenerfassung Aldaten manuell','','2025-01-01',Null,0,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kampagnen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Kampagnen (id, Bezeichnung, Beschreibung, Projektleiter, Beginn, Ende, Spendenziel, Status) VALUES(4,'Spendenaufruf','Spendenaufruf','','2025-01-01',Null,0,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kampagnen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " & DBPeldaTecName.Text & ".Kampagnen (id, Bezeichnung, Beschreibung, Projektleiter, Beginn, Ende, Spendenziel, Status) VALUES(5,'Bankimport','Import Bankdaten','','2025-01-01',Null,0,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kampagnen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Spendenkonto is text of up to 20 characters. An account number stored here keeps
                ' any leading zeros and is never treated as a number.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Einrichtung (id MEDIUMINT NOT NULL AUTO_INCREMENT, Name nvarchar(50) NOT NULL, Beschreibung nvarchar(255) NULL, Spendenkonto nvarchar(20) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Einrichtung kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The column list puts Status before Spendenkonto, unlike the table's own order.
                ' VALUES follows the listed order, so 'aktiv' lands in Status and the last value
                ' in Spendenkonto.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Einrichtung (id,Name,Beschreibung,Status,Spendenkonto) VALUES(1,'Mustername','Bankkonto Mustername','aktiv','99999999')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Einrichtung: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' REAL is DOUBLE on this server unless the REAL_AS_FLOAT sql_mode is set. MWST
                ' defaults to 19.0 when an event is inserted without it. The seeds set MWST to 0.
                ' The number 30 in the second seed is stored as the text '30' in Teilnehmer_max.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Veranstaltungen (id MEDIUMINT NOT NULL AUTO_INCREMENT, Veranstaltung nvarchar(50) NOT NULL, KontaktID int NOT NULL, Beschreibung nvarchar(255) NULL, Ort nvarchar(255) NULL, Teilnehmer_max nvarchar(50) NULL, Beginn datetime NOT NULL DEFAULT (CURRENT_DATE()), Ende datetime NULL, Weitere_Termine nvarchar(100) NULL, KursNr nchar(20) NULL, MWST real NULL DEFAULT 19.0, Nettobetrag real NULL DEFaULT 0.0, Bruttobetrag real NULL DEFAULT 0.0, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ' Keywords ignore letter case, so DEFaULT in the statement is read as DEFAULT.
                ' KontaktID is NOT NULL without a default, and both seeds below name contact 1.
                ' Teilnehmer_max is text, so a comparison on it is a text comparison unless
                ' converted first: '30' sorts before '4'.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Veranstaltungen kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Event 1 has the name '-', the same day for Beginn and Ende, KursNr '0' and zero
                ' amounts. Status is given explicitly even though 'aktiv' is also the default.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Veranstaltungen (id,Veranstaltung,KontaktID,Beschreibung,Ort,Teilnehmer_max,Beginn,Ende,Weitere_Termine,Status,KursNr,MWST,Nettobetrag,Bruttobetrag) VALUES(1,'-',1,NULL,NULL,NULL,'2025-01-01','2025-01-01',NULL,'aktiv','0',0,0,0)"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Veranstaltungen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The description sentence is about 110 characters, within the 255 that
                ' Beschreibung allows. KursNr is nchar(20), a fixed-width column. MariaDB pads the
                ' stored value with spaces and by default strips them again when reading, so the
                ' value comes back as written.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Veranstaltungen (id,Veranstaltung,KontaktID,Beschreibung,Ort,Teilnehmer_max,Beginn,Ende,Weitere_Termine,Status,KursNr,MWST,Nettobetrag,Bruttobetrag) VALUES(2,'Singabend',1,'Bei dieser fröhlichen Zusammenkunft werden die begeisterten Sänger*innen von Gitarrenspieler*innen begleitet','Großer Saal',30,'2025-01-03','2025-01-03','Jeden 1. Freitag im Monat','aktiv','2025/001',0,0,0)"
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Veranstaltungen: Der Standardbenutzer kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Column names containing hyphens must be quoted with backticks in every
                ' statement, as in the seeds and in Lagerliste. Prices and stock are exact NUMERIC
                ' values with 2, 3, 4 and 0 decimals, so sums do not drift.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Artikel (id MEDIUMINT NOT NULL AUTO_INCREMENT, ArtNr bigint NULL, Lager numeric(20, 0) NULL, Artikelname varchar(100) NULL, Artikelname_2 varchar(100) NULL, Einheit varchar(20) NULL, `VK-Preis` numeric(20, 2) NULL, `VK-Preis_MGL` numeric(20, 3) NULL, `EK-Preis` numeric(20, 4) NULL, Letzte_Aenderung datetime NULL, Produktgruppe varchar(30) NULL, MWST numeric(20, 2) NULL,Tech_Daten nvarchar(8000)  NULL, Hersteller nchar(50) NULL, PRIMARY KEY (id))"

                ' Tech_Daten is nvarchar(8000), which counts 8000 × 3 = 24,000 bytes toward the
                ' row limit. Artikelname and Artikelname_2 are varchar(100) in utf8mb4, up to 400
                ' bytes each. ArtNr is bigint and cannot hold letters, unlike ARTNR in
                ' Artikelimport and content, which is text.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Artikel kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Article 1 has ArtNr 0, the name '-', the unit 'STCK' and zero prices. Its
                ' Letzte_Aenderung is a fixed timestamp written into the statement, not the time
                ' of this run.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Artikel (id,ArtNr,Lager,Artikelname,Artikelname_2,Einheit,`VK-Preis`,`VK-Preis_MGL`,`EK-Preis`,Letzte_Aenderung,Produktgruppe,MWST,Tech_Daten,Hersteller) VALUES(1,0,0,'-','','STCK',0.0,0.0,0.0,'2025-01-01 00:00:00','Allgemein',0.0,'','System')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Artikel: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' ArtNr 9999999 fits easily in a bigint, whose maximum is
                ' 9,223,372,036,854,775,807. The double space inside the name sentence is stored
                ' as written.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Artikel (id,ArtNr,Lager,Artikelname,Artikelname_2,Einheit,`VK-Preis`,`VK-Preis_MGL`,`EK-Preis`,Letzte_Aenderung,Produktgruppe,MWST,Tech_Daten,Hersteller) VALUES(2,9999999,0,'Wir danken für Ihre Anfrage/Ihren  Auftrag!','','STCK',0.0,0.0,0.0,'2025-01-01 00:00:00','Allgemein',0.0,'','System')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Artikel: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' The vbTab only adds whitespace inside the statement and does not change the
                ' table.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Artikelimport (id MEDIUMINT NOT NULL AUTO_INCREMENT, TECH_DATEN nvarchar(8000)  NULL, " &
                        vbTab & "ARTBEZ nvarchar(200) NULL, ARTNR nvarchar(15) NULL, VK1 int NULL, VK2 int NULL, EKPREIS float NULL, VK3 float NULL, VK4 float NULL, VK5 float NULL, WARENGR varchar(5) NULL, GRUPPE1 nvarchar(80) NULL, HERSTELLER nvarchar(80) NULL, GRUPPE2 nvarchar(80) NULL, GRUPPE3 nvarchar(80) NULL, PRIMARY KEY (id))"

                ' VK1 and VK2 are int while EKPREIS and VK3 to VK5 are float. A decimal number
                ' inserted into VK1 or VK2 is rounded to a whole number: 12.49 is stored as 12 and
                ' 12.5 as 13. WARENGR allows 5 characters and ARTNR 15.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Artikelimport kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Bundles (id MEDIUMINT NOT NULL AUTO_INCREMENT, BundleNr nvarchar(20) NOT NULL, BundleArtikel nvarchar(20) NOT NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ' BundleNr and BundleArtikel are both NOT NULL text of up to 20 characters, so
                ' neither is converted to a number. Status defaults to 'aktiv' as in the lookup
                ' tables, and no bundle is seeded.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Bundles kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".content (id MEDIUMINT NOT NULL AUTO_INCREMENT, TECH_DATEN nvarchar(8000) NULL, ARTNR nvarchar(15) NULL, PRIMARY KEY (id))"

                ' content has the same TECH_DATEN and ARTNR columns as Artikelimport, with the
                ' same types, and each row is keyed by its own id.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle content kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Bezahlt defaults to 0 and Status to 'aktiv'. The membership views require Status
                ' 'aktiv', while Dauerspendenliste reads every row regardless of Status.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Mitgliedsbeitraege (id MEDIUMINT NOT NULL AUTO_INCREMENT, KontaktID int NOT NULL, Mitgliedsart varchar(30) NULL, Beitrag real NULL, Bezahlt bit NOT NULL DEFAULT 0, Letzte_Zahlung datetime NULL, Naechste_Zahlung datetime NULL, Zahlung_Zeitraum varchar(20) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"
                ' Zahlung_Zeitraum is free text of up to 20 characters, and Dauerspendenliste
                ' shows it as Zahlweise. Letzte_Zahlung and Naechste_Zahlung have no defaults, so
                ' they are NULL unless an insert sets them. A NULL date fails the date tests of
                ' Beitragseinzugsliste and Beitragsrechnungsliste, so such a membership is in
                ' neither list.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Mitgliedsbeitraege kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' RENR and ANR default to 0. Rechnungsliste1 uses RENR when it is not 0 and falls
                ' back to ANR, and Rechnungsliste requires ANR >= 0. `Artikel-Nr` must be quoted
                ' with backticks because of the hyphen. The views over this table do that.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Rechnungen (id MEDIUMINT NOT NULL AUTO_INCREMENT, KontaktID int NOT NULL, MGLNr_alt numeric(20, 0) NULL, RENR numeric(20, 0) NULL DEFAULT 0, PosNR int NULL, `Artikel-Nr` varchar(20) NULL, Datum datetime NULL, Artikeltext varchar(255) NULL, Artikeltext2 varchar(255) NULL, Einheit varchar(20) NULL, Anzahl real NULL, Einzelpreis real NULL, MWST real NULL, Nettobetrag real NULL, Bruttobetrag real NULL, Preisgruppe varchar(20) NULL, Bezahlt bit NULL, Bezahlt_am datetime NULL, ANR numeric(20, 0) NULL DEFAULT 0, Projekt varchar(100) NULL, PRIMARY KEY (id))"

                ' Each row is one position, numbered by PosNR, and Rechnungsliste1 groups
                ' positions back into invoices. Bezahlt is a nullable BIT without default, unlike
                ' Bezahlt in Spenden and Mitgliedsbeitraege, so a position inserted without it
                ' holds NULL. Anzahl, Einzelpreis and the amount columns are REAL.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Rechnungen kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' The check is on MainForm1.Lizname, the running app's licence. It is not the
                ' edition picked in RadDropDownList3, which only decides the 'Lizenz' row in
                ' Konfiguration. The three extra tables exist only when the name is exactly
                ' "RENVEREL".
                If MainForm1.Lizname = "RENVEREL" Then
                    ' The statement text comes from DocumentKindStorage.CreateTableSql, which is
                    ' given the database name. It is executed exactly like the literal CREATE
                    ' TABLE statements above, with "mysql" as the last argument.
                    Sql_Stmt = DocumentKindStorage.CreateTableSql(DBPeldaTecName.Text)
                    ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                    If Not ErrorText = "" Then
                        RadMessageBox.Show(Me, "Die Tabelle renverel_belegart kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                        Exit Sub
                    End If

                    ' The three helper tables are created in a fixed order, and each message names
                    ' the table that failed. A failure in the second or third leaves the earlier
                    ' ones in place.
                    Sql_Stmt = StandingInvoiceTermsStorage.CreateTableSql(DBPeldaTecName.Text)
                    ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                    If Not ErrorText = "" Then
                        RadMessageBox.Show(Me, "Die Tabelle renverel_dauerrechnung kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                        Exit Sub
                    End If

                    Sql_Stmt = FinalInvoiceAllocationStorage.CreateTableSql(DBPeldaTecName.Text)
                    ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                    If Not ErrorText = "" Then
                        RadMessageBox.Show(Me, "Die Tabelle renverel_anzahlungszuordnung kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                        Exit Sub
                    End If
                End If

                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Ausbildung (id MEDIUMINT NOT NULL AUTO_INCREMENT, KontaktID int NOT NULL, Grundlehrgang  bit NULL, Aufbaulehrgang_i bit NULL, Aufbaulehrgang_ii bit NULL, Baustein_1 bit NULL, Baustein_2 bit NULL, Baustein_3 bit NULL, Onlinemodul_gl bit NULL, Onlinemodule_ai bit NULL, TmR_Einsteigermodul bit NULL, TmR_TL_Modul bit NULL, WB_Flaeche bit NULL, WB_TiS bit NULL, Lizenz_C_am datetime NULL, Lizenz_C_alt bit NULL, Lizenz_C_gueltig_bis datetime NULL, TL_Zertifikat_am datetime NULL, TL_Zertifikat_gueltig_bis datetime NULL, TiS_Zertifikat_am datetime NULL, TiS_Zertifikat_gueltig_bis datetime NULL, PRIMARY KEY (id))"

                ' Each module flag is a nullable BIT, so a row can hold 0, 1 or NULL per module.
                ' The dates come in pairs ending in _am and _gueltig_bis, with the Lizenz_C_alt
                ' flag placed between one such pair. No Ausbildung row is seeded.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Ausbildung kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The values 'Lastschrift' and 'Rechnung' in Zahlungsweise are the exact strings
                ' that Beitragseinzugsliste and Beitragsrechnungsliste select on. A contact with
                ' two Bankdaten rows appears twice in those views.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Bankdaten (id MEDIUMINT NOT NULL AUTO_INCREMENT,KontaktID int NOT NULL, Kontoinhaber varchar(100) NULL, Zahlungsweise varchar(30) NULL, Name varchar(100) NULL, Name_Zusatz varchar(100) NULL, Adresse varchar(100) NULL, Adresse_Zusatz varchar(100) NULL, Ort varchar(50) NULL, PLZ varchar(20) NULL, BLZ varchar(20) NULL, Kontonummer varchar(20) NULL, IBAN varchar(30) NULL, SWIFT varchar(20) NULL, Mandat varchar(20) NULL, Mandat_vom datetime NULL, PRIMARY KEY (id))"

                ' Beitragseinzugsliste reads Kontoinhaber, IBAN, Mandat and Mandat_vom from this
                ' table, and IBANSuche reads IBAN, skipping NULL and ''. IBAN allows 30
                ' characters, the same width as IBAN in Spenden.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Bankdaten kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' VARCHAR widths count toward the 65,535-byte row limit at the maximum bytes per
                ' character. Sonstige_Merkmale alone reserves 10,240 × 3 = 30,720 bytes. Widening
                ' columns in this table, in Kontaktliste or in Artikel can push a CREATE over that
                ' limit.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Sonstigedaten (id MEDIUMINT NOT NULL AUTO_INCREMENT, KontaktID int NOT NULL, Geburtsdatum datetime NULL, `Adresse Zusatz2` varchar(100) NULL, Landesverband varchar(50) NULL, Arbeitskreis varchar(50) NULL, Eintrittsdatum datetime NULL, Eintrittsbest datetime NULL, Austrittsdatum datetime NULL, Vat_id varchar(20) NULL, Sonstige_Merkmale nvarchar(10240)  NULL, KontaktNr_NAV varchar(20) NULL, Zeitung bit NOT NULL DEFAULT 0, PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Sonstigedaten kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Both seeds set id equal to KontaktID, giving one Sonstigedaten row per seeded
                ' contact. The Auswahl views need exactly one such row per contact, because they
                ' read Sonstigedaten through scalar subqueries. Austrittsdatum gets the sentinel
                ' value that Austrittsliste filters out, and Zeitung is set to 1.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Sonstigedaten (id,KontaktID,Geburtsdatum,`Adresse Zusatz2`,Landesverband,Arbeitskreis,Eintrittsdatum,Eintrittsbest,Austrittsdatum,Vat_id,Sonstige_Merkmale,KontaktNr_NAV,Zeitung) VALUES(1,1,NULL,NULL,'','Sponsoren','2025-01-01','2025-01-01','1900-01-01',NULL,NULL,NULL,1)"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Sonstigedaten: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Contact 1 gets Arbeitskreis 'Sponsoren' and contact 2 gets 'Kunde'. These texts
                ' reach the Auswahl views and gesamtauswahl as Kategorie2, while the empty
                ' Landesverband becomes Kategorie1.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Sonstigedaten (id,KontaktID,Geburtsdatum,`Adresse Zusatz2`,Landesverband,Arbeitskreis,Eintrittsdatum,Eintrittsbest,Austrittsdatum,Vat_id,Sonstige_Merkmale,KontaktNr_NAV,Zeitung) VALUES(2,2,NULL,NULL,'','Kunde','2025-01-01','2025-01-01','1900-01-01',NULL,NULL,NULL,1)"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Sonstigedaten: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' This table holds a single row with id 1, whose counters RNR, MGL and ANR start
                ' at 0.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Verwaltung (id MEDIUMINT NOT NULL AUTO_INCREMENT, RNR int NULL DEFAULT 0, MGL int NULL DEFAULT 0, ANR int NULL DEFAULT 0, PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Verwaltung kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Verwaltung (id,RNR,MGL,ANR) VALUES(1,0,0,0)"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Verwaltung: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' These three strings are the literal Status values that the views test.
                ' Kontaktliste rows with 'gelöscht' or any other value drop out of every view.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Status (id MEDIUMINT NOT NULL AUTO_INCREMENT, Status nvarchar(20) NOT NULL, PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Status kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Status (id,Status) VALUES(1,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Status: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Status (id,Status) VALUES(2,'gesperrt')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Status: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Status (id,Status) VALUES(3,'gelöscht')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Status: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' Lastimport has no unique key on Konto, so one account name can have several
                ' rows. The seed starts the first account with a fixed date instead of NULL.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Lastimport (id MEDIUMINT NOT NULL AUTO_INCREMENT, Konto varchar(30) NULL, Last_Import datetime NULL, PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Lastimport kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Lastimport (id,Konto,Last_Import) VALUES(1,'Webkonto 1','2025-01-01')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Lastimport: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Kategorie gets six rows with ids 1 to 6. Sonstigedaten keeps its own category
                ' texts in Landesverband and Arbeitskreis, not ids of this table, so renaming a
                ' row here changes no stored contact.
                Sql_Stmt = "CREATE TABLE " + DBPeldaTecName.Text + ".Kategorie (id MEDIUMINT NOT NULL AUTO_INCREMENT, Name nvarchar(50) NOT NULL, Beschreibung nvarchar(255) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Kategorie kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If
                ' The six Kategorie seeds are separate statements. A failure at id 4 ends the run
                ' with ids 1 to 3 already inserted.
                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kategorie (id, Name, Beschreibung, Status) VALUES(1,'Teilnehmer',Null,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kategorie: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kategorie (id, Name, Beschreibung, Status) VALUES(2,'Veranstalter',Null,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kategorie: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kategorie (id, Name, Beschreibung, Status) VALUES(3,'Kursleiter',Null,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kategorie: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kategorie (id, Name, Beschreibung, Status) VALUES(4,'Lieferant',Null,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kategorie: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kategorie (id, Name, Beschreibung, Status) VALUES(5,'Kunde',Null,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kategorie: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "INSERT " + DBPeldaTecName.Text + ".Kategorie (id, Name, Beschreibung, Status) VALUES(6,'Sponsor',Null,'aktiv')"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Tabelle Kategorie: Der Standarddatensatz kann nicht angelegt werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Filter holds up to 1024 characters of text per named filter. Filtername is NOT
                ' NULL but has no unique key, and no filter row is seeded.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Benutzerfilter (id MEDIUMINT NOT NULL AUTO_INCREMENT, Filtername nvarchar(50) NOT NULL, Filter nvarchar(1024) NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Benutzerfilter kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Spalten is NOT NULL and Alias nullable, each up to 1024 characters. LKZ again
                ' defaults to 'N', and no row is seeded.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Tabellenmanager (id MEDIUMINT NOT NULL AUTO_INCREMENT, Tabelle nvarchar(50) NOT NULL,Spalten nvarchar(1024) NOT NULL, Alias nvarchar(1024) NULL, LKZ nvarchar(1) NOT NULL default 'N', PRIMARY KEY (id))"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Tabellenmanager kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Names containing spaces, such as `Variant SKU`, must be quoted with backticks
                ' wherever they are used. All columns are NOT NULL without defaults, so every
                ' insert must supply all six values.
                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Shopbestand (id MEDIUMINT NOT NULL AUTO_INCREMENT, Handle varchar(255) NOT NULL, Title varchar(255) NOT NULL, Published varchar(6) NOT NULL, `Variant SKU` varchar(15) NOT NULL, `Variant Inventory Qty` int NOT NULL, Status varchar(6) NOT NULL, PRIMARY KEY (id))"

                ' Published and Status are varchar(6), so 'aktiv' with 5 characters fits but
                ' 'gesperrt' with 8 exceeds the width. This differs from the 20-character Status
                ' columns of the other tables. `Variant SKU` allows 15 characters.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Shopbestand kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                Sql_Stmt = "CREATE TABLE " & DBPeldaTecName.Text & ".Vorlagen (id MEDIUMINT NOT NULL AUTO_INCREMENT, Dokumentname nvarchar(255) NOT NULL, Beschreibung nvarchar(255) NULL, Docbinary LONGBLOB NULL, Status nvarchar(20) NOT NULL default 'aktiv', PRIMARY KEY (id))"

                ' Vorlagen keeps binary content in Docbinary, a LONGBLOB as in Dokumente, next to
                ' a NOT NULL Dokumentname of up to 255 characters. No template row is seeded.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, "mysql")
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Die Tabelle Vorlagen kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Every view is created after all the tables it reads, because CREATE VIEW fails
                ' when a referenced table does not exist yet. A view over a new table must come
                ' after that table's CREATE TABLE. CREATE OR REPLACE lets the same statement run
                ' over an existing view without error. Both joins here are inner joins, so a
                ' participant row appears only when its contact and its event both exist.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Veranstaltungsteilnehmerabfrage AS " &
                                            "SELECT Veranstaltungsteilnehmer.Anmeldedatum, Veranstaltungsteilnehmer.Teilnahmebesch_am, Veranstaltungsteilnehmer.Bemerkungen, Veranstaltungsteilnehmer.KontaktID, " &
                                            "Veranstaltungen.Veranstaltung, Veranstaltungen.KursNr, Veranstaltungsteilnehmer.VeranstaltungsID, Veranstaltungen.Beginn, Veranstaltungen.Ende, " &
                                            "Kontaktliste.Anr_Titel, Kontaktliste.Vorname, Kontaktliste.Name, Veranstaltungsteilnehmer.RENR, Veranstaltungsteilnehmer.ID " &
                                            "FROM " & DBPeldaTecName.Text & ".Kontaktliste INNER JOIN Veranstaltungsteilnehmer ON Kontaktliste.ID=Veranstaltungsteilnehmer.KontaktID INNER JOIN " &
                                            "Veranstaltungen ON Veranstaltungsteilnehmer.VeranstaltungsID=Veranstaltungen.ID"
                ' From here on the last argument is DBPeldaTecName.Text instead of "mysql". Each
                ' view name carries the database prefix, but most tables inside the view bodies do
                ' not. MariaDB resolves an unqualified table name in a view body against the
                ' current default database when the view is created.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Veranstaltungsteilnehmerabfrage kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If


                ' Private donors only: the contact's Firma is '' or NULL, and its Status is
                ' 'aktiv' or 'gesperrt'. Name is built as "Name,  Vorname" with a comma and two
                ' spaces, so Name 'A' with Vorname 'B' gives 'A,  B'. A NULL Vorname makes the
                ' test NULL, so the ELSE branch gives Name alone. LTRIM_ORACLE and RTRIM_ORACLE
                ' return NULL for an empty result, so a contact with Adresse '' shows a NULL
                ' Adresse.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Spenderabfrage AS " &
                                           "SELECT Spenden.ID, Kontaktliste.ID AS KontaktNr, Kontaktliste.Anr_Titel, " &
                                           "CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Name, ',  ') }, Kontaktliste.Vorname) }) ELSE Kontaktliste.Name END AS Name, " &
                                           "CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Firma, ' ') }, " &
                                           "Kontaktliste.Firma_Zusatz) }) ELSE Kontaktliste.Firma END AS Firma, RTRIM_ORACLE(CASE WHEN Kontaktliste.Adresse_Zusatz IS NULL " &
                                           "OR Kontaktliste.Adresse_Zusatz = '' THEN LTRIM_ORACLE(Kontaktliste.Adresse) ELSE LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Adresse, ', '), " &
                                           "Kontaktliste.Adresse_Zusatz)) END) AS Adresse, Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Spenden.Betrag, " &
                                           "Spenden.Betrag_in_Worten, Spenden.Bezahlt, Spenden.Tag_der_Zuwendung, Zahlungsmethode.Zahlungsmethode, Spenden.Kontoinhaber, " &
                                           "Spenden.IBAN, Spenden.Spendenbesch_am, Spenden.Bemerkungen, Kampagnen_1.Bezeichnung, Spendenart.Spendenart, Spendenzweck.Zweck, " &
                                           "Kontaktliste.Bemerkungen AS Notiz, Kontaktliste.Email, Kontaktliste.Tel_gesch, Kontaktliste.Tel_priv, Kontaktliste.Mobil, " &
                                           "Kontaktliste.Fax, Kontaktliste.Webseite, Kontaktliste.CuraPatNr, Kontaktliste.Angeh_Name, " &
                                           "(SELECT Bezeichnung FROM Kampagnen WHERE (Spenden.KampagnenID = ID)) AS Kampagne, (SELECT Name FROM Einrichtung WHERE (Spenden.EinrichtungID = ID)) " &
                                           "AS Einrichtung " &
                                           "FROM Spenden INNER JOIN " &
                                           "Kampagnen AS Kampagnen_1 ON Spenden.KampagnenID = Kampagnen_1.ID INNER JOIN " &
                                           "Spendenart ON Spenden.SpendenartID = Spendenart.ID INNER JOIN " &
                                           "Spendenzweck ON Spenden.SpendenzweckID = Spendenzweck.ID INNER JOIN " &
                                           "Kontaktliste ON Spenden.KontaktID = Kontaktliste.ID INNER JOIN " &
                                           "Zahlungsmethode ON Spenden.ZahlungsmethodeID = Zahlungsmethode.ID " &
                                           "WHERE (Kontaktliste.Status = 'aktiv' OR " &
                                           "Kontaktliste.Status = 'gesperrt') AND (Kontaktliste.Firma = '' OR " &
                                           "Kontaktliste.Firma IS NULL) " & "ORDER BY Name"
                ' The statement reads Kampagnen twice, through the Kampagnen_1 join for
                ' Bezeichnung and through the Kampagne subquery, both by KampagnenID, so the two
                ' columns carry the same text. The braced { fn CONCAT(...) } form is an ODBC
                ' escape, which the server evaluates as the CONCAT inside it. CONCAT returns NULL
                ' when any of its arguments is NULL.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Spenderabfrage kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' This is the complement of Spenderabfrage: Firma <> '' already excludes NULL.
                ' Each donation by an 'aktiv' or 'gesperrt' contact appears in exactly one of the
                ' two views. The seeded donation belongs to contact 2, whose Firma is '', so it
                ' appears only in Spenderabfrage.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Firmenspenderabfrage AS " &
                                           "SELECT Spenden.ID, Kontaktliste.ID AS KontaktNr, " &
                                           "CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Firma, ' ') }, " &
                                           "Kontaktliste.Firma_Zusatz) }) ELSE Kontaktliste.Firma END AS Firma, Kontaktliste.Anr_Titel, " &
                                           "CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Name, ',  ') }, " &
                                           "Kontaktliste.Vorname) }) ELSE Kontaktliste.Name END AS Name, RTRIM_ORACLE(CASE WHEN " &
                                           "Kontaktliste.Adresse_Zusatz IS NULL OR Kontaktliste.Adresse_Zusatz = '' THEN LTRIM_ORACLE(Kontaktliste.Adresse) ELSE LTRIM_ORACLE(CONCAT(CONCAT(" &
                                           "Kontaktliste.Adresse, ', '), Kontaktliste.Adresse_Zusatz)) END) AS Adresse, Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, " &
                                           "Spenden.Betrag, Spenden.Betrag_in_Worten, Spenden.Bezahlt, Spenden.Tag_der_Zuwendung, " &
                                           "Zahlungsmethode.Zahlungsmethode, Spenden.Kontoinhaber, Spenden.IBAN, Spenden.Spendenbesch_am, Spenden.Bemerkungen, " &
                                           "Kampagnen_1.Bezeichnung, Spendenart.Spendenart, Spendenzweck.Zweck, Kontaktliste.Bemerkungen AS Notiz, Kontaktliste.Email, " &
                                           "Kontaktliste.Tel_gesch, Kontaktliste.Tel_priv, Kontaktliste.Mobil, Kontaktliste.Fax, Kontaktliste.Webseite, Kontaktliste.CuraPatNr, " &
                                           "Kontaktliste.Angeh_Name, (SELECT Bezeichnung FROM Kampagnen WHERE (Spenden.KampagnenID = ID)) AS Kampagne, " &
                                           "(SELECT Name FROM Einrichtung WHERE (Spenden.EinrichtungID = ID)) AS Einrichtung " &
                    "FROM Spenden INNER JOIN " &
                    "Kampagnen AS Kampagnen_1 ON Spenden.KampagnenID = Kampagnen_1.ID INNER JOIN " &
                    "Spendenart ON Spenden.SpendenartID = Spendenart.ID INNER JOIN " &
                    "                Spendenzweck ON Spenden.SpendenzweckID = Spendenzweck.ID INNER JOIN " &
                     "Kontaktliste ON Spenden.KontaktID = Kontaktliste.ID INNER JOIN " &
                   "        Zahlungsmethode ON Spenden.ZahlungsmethodeID = Zahlungsmethode.ID WHERE (Kontaktliste.Status = 'aktiv' OR " &
                   " Kontaktliste.Status = 'gesperrt') AND (Kontaktliste.Firma <> '') AND " &
                    "(Kontaktliste.Firma IS NOT NULL) " & "ORDER BY Name"
                ' ORDER BY sorts by the computed Name column, 'Name,  Vorname'. A plain select
                ' from the view gets that order. A query on the view with its own ORDER BY decides
                ' the order itself.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Firmenspenderabfrage kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Empf puts the company first when the trimmed company text is not empty. The
                ' company is directly followed by the person part, with no separator: Firma 'F'
                ' and Name 'A', Vorname 'B' give 'FA,  B'. An empty company trims to NULL, so the
                ' test is not true and Empf is the person part alone. Only exit dates of today or
                ' later are listed. The value '1900-01-01', which the seeds use for "no exit", and
                ' NULL are both excluded.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Austrittsliste AS " &
                           "SELECT Kontaktliste.ID AS KontaktID, Mitgliedsbeitraege.Beitrag, " &
                           "Mitgliedsbeitraege.Bezahlt, Mitgliedsbeitraege.Letzte_Zahlung, " &
                           "(Case when LTRIM_ORACLE(RTRIM_ORACLE(CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '), " &
                           "Kontaktliste.Firma_Zusatz)) ELSE Kontaktliste.Firma END))<>'' then " &
                           "concat(LTRIM_ORACLE(RTRIM_ORACLE(CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '), Kontaktliste.Firma_Zusatz)) " &
                           "ELSE Kontaktliste.Firma END)),(CASE WHEN Kontaktliste.Vorname <> '' THEN " &
                           "LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Name, ',  '), Kontaktliste.Vorname)) ELSE " &
                           "Kontaktliste.Name END)) " &
                           "ELSE (CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Name, ',  '), Kontaktliste.Vorname)) ELSE Kontaktliste.Name END) END) " &
                           "AS Empf, Kontaktliste.PLZ, " &
                           "Kontaktliste.Ort, Sonstigedaten.Geburtsdatum, Sonstigedaten.Austrittsdatum,Sonstigedaten.Landesverband " &
                           "FROM Mitgliedsbeitraege INNER JOIN Kontaktliste ON Mitgliedsbeitraege.KontaktID = Kontaktliste.ID " &
                           "INNER JOIN " &
                           " Sonstigedaten ON Kontaktliste.ID = Sonstigedaten.KontaktID WHERE (Sonstigedaten.Austrittsdatum <> '1900-01-01' and Sonstigedaten.Austrittsdatum is not Null and Sonstigedaten.Austrittsdatum >= CURRENT_DATE())" & vbCrLf
                ' The statement ends with vbCrLf, whitespace the server ignores. CURRENT_DATE() is
                ' evaluated each time the view is queried, not when it is created, so the list
                ' changes from day to day without the view being created again.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Austrittsliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Only active memberships are listed, with a next payment date of today or later
                ' and payment by 'Lastschrift'. Past dates, including the 1900 values, fail the
                ' first date test.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Beitragseinzugsliste AS " &
                           "SELECT Mitgliedsbeitraege.KontaktID, " &
                           "Mitgliedsbeitraege.Beitrag, Mitgliedsbeitraege.Naechste_Zahlung, " &
                           "Bankdaten.Kontoinhaber, Bankdaten.Zahlungsweise, Bankdaten.IBAN, Bankdaten.Mandat, Bankdaten.Mandat_vom " &
                           "FROM Mitgliedsbeitraege INNER JOIN " &
                           "Bankdaten ON Mitgliedsbeitraege.KontaktID = Bankdaten.KontaktID " &
                           "WHERE (Mitgliedsbeitraege.Status = 'aktiv') AND " &
                           "(Mitgliedsbeitraege.Naechste_Zahlung >= CURRENT_DATE() and Mitgliedsbeitraege.Naechste_Zahlung <> '1900-01-10') " &
                           "AND (Bankdaten.Zahlungsweise = 'Lastschrift')"
                ' No Kontaktliste join is made here, so the view lists members by KontaktID and
                ' Kontoinhaber whatever the contact's Status is; only the Status of the
                ' Mitgliedsbeitraege row counts. Unlike Beitragsrechnungsliste, the date test is
                ' on Naechste_Zahlung.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Beitragseinzugsliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' This is the counterpart for payment by 'Rechnung'. A row needs a last payment on
                ' or before today other than '1900-01-01'. Bankdaten and Kontaktliste are both
                ' inner joins, so a member without bank data is not listed.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Beitragsrechnungsliste AS " &
                           "SELECT Mitgliedsbeitraege.KontaktID, " &
                           "Mitgliedsbeitraege.Beitrag, Mitgliedsbeitraege.Naechste_Zahlung," &
                           "(Case when LTRIM_ORACLE(RTRIM_ORACLE(CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '), Kontaktliste.Firma_Zusatz)) ELSE Kontaktliste.Firma END))<>'' then concat(LTRIM_ORACLE(RTRIM_ORACLE(CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '), Kontaktliste.Firma_Zusatz)) ELSE Kontaktliste.Firma END)),(CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Name, ',  '), Kontaktliste.Vorname)) ELSE Kontaktliste.Name END)) ELSE (CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Name, ',  '), Kontaktliste.Vorname)) ELSE Kontaktliste.Name END) END) AS Empf, Kontaktliste.PLZ, " &
                           "Kontaktliste.Ort " &
                           "FROM Mitgliedsbeitraege INNER JOIN " &
                           " Bankdaten ON Mitgliedsbeitraege.KontaktID = Bankdaten.KontaktID INNER JOIN " &
                           "Kontaktliste ON Mitgliedsbeitraege.KontaktID = Kontaktliste.ID " &
                           "WHERE (Mitgliedsbeitraege.Status = 'aktiv') AND " &
                           "(Mitgliedsbeitraege.Letzte_Zahlung <= CURRENT_DATE() AND Mitgliedsbeitraege.Letzte_Zahlung <> '1900-01-01') " &
                           "AND (Bankdaten.Zahlungsweise = 'Rechnung')  "
                ' This view looks back, at a Letzte_Zahlung on or before today, while
                ' Beitragseinzugsliste looks forward, at a Naechste_Zahlung of today or later. A
                ' membership whose two dates fail both tests, or whose Zahlungsweise is neither
                ' string, appears in neither list.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Beitragsrechnungsliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Unlike Austrittsliste, company and person are joined with ' / ', giving 'F / A,
                ' B'. The inner join on Sonstigedaten means a member appears only if a
                ' Sonstigedaten row exists for that contact. The same holds for Austrittsliste and
                ' gesamtauswahl.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Mitgliederliste AS " &
                            "SELECT Kontaktliste.ID AS KontaktID, Mitgliedsbeitraege.Beitrag, " &
                           "Mitgliedsbeitraege.Bezahlt, Mitgliedsbeitraege.Letzte_Zahlung, " &
                           "(Case when LTRIM_ORACLE(RTRIM_ORACLE(CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '), Kontaktliste.Firma_Zusatz)) ELSE Kontaktliste.Firma END))<>''" &
                           " then concat(concat(LTRIM_ORACLE(RTRIM_ORACLE(CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '), Kontaktliste.Firma_Zusatz)) ELSE Kontaktliste.Firma END)),' / '),(CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Name, ',  '), Kontaktliste.Vorname)) ELSE Kontaktliste.Name END)) " &
                           "ELSE (CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Name, ',  '), Kontaktliste.Vorname)) " &
                           "ELSE Kontaktliste.Name END) END) AS Empf, Kontaktliste.PLZ, " &
                           "Kontaktliste.Ort, Sonstigedaten.Geburtsdatum, Sonstigedaten.Eintrittsdatum," &
                           " Sonstigedaten.Landesverband, Sonstigedaten.Arbeitskreis, Sonstigedaten.Zeitung " &
                           "FROM Mitgliedsbeitraege INNER JOIN " &
                           "Kontaktliste ON Mitgliedsbeitraege.KontaktID = Kontaktliste.ID INNER JOIN " &
                           "Sonstigedaten ON Kontaktliste.ID = Sonstigedaten.KontaktID " &
                           "WHERE (Mitgliedsbeitraege.Status = 'aktiv')"
                ' There is no date filter, so a member with a past Austrittsdatum stays in this
                ' list as long as the Mitgliedsbeitraege row has Status 'aktiv'. A contact with
                ' several Mitgliedsbeitraege rows appears once for each row.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Mitgliederliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If


                ' The invoice number shown is RENR when it is not 0, otherwise ANR. For example,
                ' RENR 0 with ANR 17 shows 17. Rechnungsbetrag sums Bruttobetrag over all
                ' positions of a group and rounds to 2 places, so 11.90 and 23.80 give 35.70.
                ' Positions sharing RENR and ANR but differing in Datum, Bezahlt, Bezahlt_am or
                ' Projekt land in separate rows.
                Sql_Stmt = "CREATE OR REPLACE VIEW " + DBPeldaTecName.Text + ".Rechnungsliste1 AS SELECT Rechnungen.KontaktID, (CASE WHEN Rechnungen.RENR <> 0 THEN Rechnungen.RENR ELSE Rechnungen.ANR END) AS RENR, Rechnungen.Datum, " &
                           "Rechnungen.Bezahlt, Rechnungen.Bezahlt_am, ROUND(SUM(Rechnungen.Bruttobetrag), 2) AS Rechnungsbetrag, Rechnungen.Projekt, " &
                           "(CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '),Kontaktliste.Firma_Zusatz)) else " &
                           "(case when Kontaktliste.Firma <> '' THEN LTRIM_ORACLE(Concat(Concat(Concat(CONCAT(Kontaktliste.Firma, ' '),Kontaktliste.Name),' '),Kontaktliste.Vorname)" &
                           ") ELSE LTRIM_ORACLE(Concat(Concat(CONCAT(Kontaktliste.Name),' '),Kontaktliste.Vorname)) END) END) AS ReEmpf, Kontaktliste.PLZ, Kontaktliste.Ort, " &
                           "Rechnungen.ANR FROM Rechnungen INNER JOIN Kontaktliste ON Rechnungen.KontaktID = Kontaktliste.ID GROUP BY Rechnungen.RENR, Rechnungen.ANR, Rechnungen.Datum, " &
                           "Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, Kontaktliste.Name, Kontaktliste.Vorname, " &
                           "Rechnungen.Projekt, Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.ID, Rechnungen.Bezahlt, Rechnungen.Bezahlt_am, Rechnungen.KontaktID ORDER BY Rechnungen.Datum DESC"
                ' ReEmpf is Firma and Firma_Zusatz alone when Firma_Zusatz is set. Otherwise it is
                ' Firma, Name and Vorname, or Name and Vorname when there is no company, joined by
                ' single spaces. So Firma '' with Name 'A' and Vorname 'B' gives 'A B'. CONCAT
                ' with one argument returns that argument unchanged. Outside the Firma_Zusatz
                ' case, a NULL Vorname makes ReEmpf NULL.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Rechnungsliste1 kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' This is the same exact-name test as for the helper tables. For any other Lizname
                ' both extra views are skipped, and the standard Rechnungsliste below is still
                ' created.
                If MainForm1.Lizname = "RENVEREL" Then
                    ' The argument is the text of the Rechnungsliste1 statement still held in
                    ' Sql_Stmt, not a database name. This call has to stay after the
                    ' Rechnungsliste1 block and before the Rechnungsliste block, because that
                    ' block reassigns Sql_Stmt. It runs only when MainForm1.Lizname is exactly
                    ' "RENVEREL".
                    Sql_Stmt = FinalInvoiceAllocationStorage.CreateRenverelInvoiceListViewSql(Sql_Stmt)
                    ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                    If Not ErrorText = "" Then
                        RadMessageBox.Show(Me, "Die RENVEREL-Anzahlungsansicht kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                        Exit Sub
                    End If
                End If

                ' This view reads Rechnungsliste1, so it has to be created after it. ANR >= 0
                ' drops rows with a negative ANR, and also rows whose ANR is NULL, because a NULL
                ' comparison is not true. Rows that omit ANR get the column default 0 and stay in.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Rechnungsliste AS " &
                           "SELECT KontaktID, RENR, Datum, Bezahlt, Bezahlt_am, Rechnungsbetrag, Projekt, ReEmpf, PLZ, Ort FROM  Rechnungsliste1 " &
                           "WHERE (ANR >= 0)"
                ' Rechnungsliste leaves ANR out of its columns, so its readers see only the
                ' combined RENR value from Rechnungsliste1, where RENR 0 falls back to ANR.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Rechnungsliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                If MainForm1.Lizname = "RENVEREL" Then
                    ' Sql_Stmt here holds the Rechnungsliste statement, because it was reassigned
                    ' after the first RENVEREL view. So this helper gets the Rechnungsliste text,
                    ' not the Rechnungsliste1 text. Moving either RENVEREL block changes which
                    ' statement text its helper receives.
                    Sql_Stmt = FinalInvoiceAllocationStorage.CreateRenverelSummaryViewSql(Sql_Stmt)
                    ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                    If Not ErrorText = "" Then
                        RadMessageBox.Show(Me, "Die RENVEREL-Anzahlungsansicht kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                        Exit Sub
                    End If
                End If

                ' This list and the exclusion list in Verkaufsstatistik must stay identical, so
                ' that each Rechnungen row counts in exactly one of the two statistics.
                ' Comparisons follow the varchar column's case-insensitive collation, so
                ' 'teilnehmer' also matches. A NULL `Artikel-Nr` is in neither view.
                Sql_Stmt = "CREATE OR REPLACE VIEW " + DBPeldaTecName.Text + ".Umsatzstatistik_Ausbildung AS " &
                           "SELECT YEAR(Datum) AS Jahr, `Artikel-Nr`, SUM(Anzahl) AS Menge, SUM(Bruttobetrag) AS Umsatz FROM Rechnungen " &
                           "WHERE (`Artikel-Nr` IN ('EINZELZIMMER', 'DOPPELZIMMER', 'TEILNEHMER', 'BILDUNGSSCHECK', 'ARBEITS DVD', 'GUTSCHEIN', " &
                           "'KOSTEN ÜBERNACHTUNG', 'LEHRGANGSMATERIAL', 'STORNOGEBÜHREN', 'TEILNEHMER', 'VERPFLEGUNGSPAUSCH', 'VERWALTUNGSPAUSCH')) " &
                           "GROUP BY YEAR(Datum), `Artikel-Nr`"
                ' Menge and Umsatz sum REAL values without rounding here, while Verkaufsstatistik
                ' rounds Umsatz to 2 places. Grouping by YEAR(Datum) puts all positions with a
                ' NULL Datum into one group with a NULL Jahr.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Umsatzstatistik_Ausbildung kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' This mirrors the IN list of Umsatzstatistik_Ausbildung term for term. An article
                ' number added to one list must be added to the other. A NULL `Artikel-Nr` fails
                ' every <> test and is not counted here.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Verkaufsstatistik AS " &
                           "SELECT YEAR(Datum) AS Jahr, `Artikel-Nr`, Artikeltext, SUM(Anzahl) AS Menge, ROUND(SUM(Bruttobetrag), 2) AS Umsatz FROM Rechnungen " &
                           "WHERE (`Artikel-Nr` <> 'EINZELZIMMER') AND (`Artikel-Nr` <> 'DOPPELZIMMER') AND (`Artikel-Nr` <> 'TEILNEHMER') " &
                           "AND (`Artikel-Nr` <> 'BILDUNGSSCHECK') AND (`Artikel-Nr` <> 'ARBEITS DVD') AND (`Artikel-Nr` <> 'GUTSCHEIN') " &
                           "AND (`Artikel-Nr` <> 'KOSTEN ÜBERNACHTUNG') AND (`Artikel-Nr` <> 'LEHRGANGSMATERIAL') AND (`Artikel-Nr` <> 'STORNOGEBÜHREN') " &
                           "AND (`Artikel-Nr` <> 'TEILNEHMER') AND (`Artikel-Nr` <> 'VERPFLEGUNGSPAUSCH') AND (`Artikel-Nr` <> 'VERWALTUNGSPAUSCH') " &
                           "GROUP BY YEAR(Datum), `Artikel-Nr`, Artikeltext"
                ' Grouping also uses Artikeltext, so one article number with two different texts
                ' in the same year gives two rows. Umsatzstatistik_Ausbildung groups by number
                ' alone.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Verkaufsstatistik kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Grouping covers every selected column, so EK-Gesamt is simply `EK-Preis` × Lager
                ' per article. For example, 2.5000 × 4 = 10.0000. Two Artikel rows with identical
                ' values in all five columns merge into one row with the sum.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Lagerliste AS " &
                                "SELECT ArtNr, Artikelname, Produktgruppe, Lager, `EK-Preis`, SUM(`EK-Preis` * Lager) AS `EK-Gesamt` FROM Artikel " &
                                "GROUP BY ArtNr, Artikelname, Lager, `EK-Preis`, Produktgruppe"
                ' A NULL Lager or `EK-Preis` makes the product NULL. SUM over only NULL values
                ' returns NULL, so that article gets a NULL EK-Gesamt.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Lagerliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' AND binds tighter than OR. The condition reads (Status 'aktiv' or 'gesperrt'
                ' with Name not NULL) or (the same Status test with Firma not NULL).
                ' Spenden_bisher is NULL for a contact with no donations, not 0. The Webseite
                ' column is exposed as Anrede, and the seeds store the letter salutation in it.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Adressen AS " &
                           "SELECT ID AS KontaktNr, Anr_Titel, Vorname, Name, Firma, Firma_Zusatz, Adresse, Adresse_Zusatz, PLZ, Ort, Land, " &
                           "(SELECT SUM(Betrag) AS Expr1 FROM Spenden " &
                           "WHERE (KontaktID = Kontaktliste.ID) GROUP BY KontaktID) AS Spenden_bisher, Email, Angeh_Name, " &
                           "(SELECT Name FROM Einrichtung WHERE (ID = Kontaktliste.Angeh_EinrichtungID)) AS Einrichtung, Webseite AS Anrede " &
                           "FROM Kontaktliste " &
                           "WHERE (Status = 'aktiv' OR Status = 'gesperrt') AND (Name IS NOT NULL) OR " &
                           "(Status = 'aktiv' OR Status = 'gesperrt') AND (Firma IS NOT NULL) ORDER BY Name, Firma"
                ' The Spenden_bisher subquery filters on one KontaktID and groups by it, so it
                ' returns at most one row. The Einrichtung subquery looks up by the primary key
                ' and also returns at most one row.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Adressen kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' UNION without ALL removes duplicate pairs. A contact with the same IBAN in
                ' Bankdaten and in Spenden appears once, and so does an IBAN repeated in several
                ' rows of one table.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".IBANSuche AS " &
                        "(SELECT Bankdaten.KontaktID, Bankdaten.IBAN FROM Bankdaten WHERE ID > 0 and Bankdaten.IBAN is not Null and Bankdaten.IBAN <> '' UNION SELECT Bankdaten.KontaktID, Bankdaten.IBAN FROM Bankdaten WHERE ID > 0  and Bankdaten.IBAN is not Null and Bankdaten.IBAN <> '') " &
                         "UNION (SELECT Spenden.KontaktID, Spenden.IBAN FROM Spenden WHERE ID > 0 and Spenden.IBAN is not Null and Spenden.IBAN <> '' UNION SELECT Spenden.KontaktID, Spenden.IBAN FROM Spenden WHERE ID > 0 and Spenden.IBAN is not Null and Spenden.IBAN <> '')"

                ' ID > 0 holds for every row whose id came from AUTO_INCREMENT. The filter
                ' therefore drops only rows with an explicitly given id of 0 or below, besides
                ' those without an IBAN.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View IBANSuche kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Kontaktname for Anr_Titel 'Herr', Vorname 'Max', Name 'N', and Firma and
                ' Firma_Zusatz both '' comes out as 'Herr Max N' plus two trailing spaces. Only
                ' leading blanks are trimmed. A NULL Anr_Titel or Firma makes the whole CONCAT
                ' NULL, so that contact gets a NULL Kontaktname.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Kontaktsuche AS " &
                            "SELECT ID AS KontaktID, LTRIM_ORACLE({ fn CONCAT({ fn CONCAT({ fn CONCAT(' ',CONCAT(Anr_Titel, ' ')) }, CASE WHEN Kontaktliste.Vorname <> '' " &
                            "THEN LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Vorname, ' '), Kontaktliste.Name)) ELSE Concat(Kontaktliste.Name, ' ') END) }, " &
                            "CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN Concat(' ', LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Firma, ' '), Kontaktliste.Firma_Zusatz))) " &
                            "ELSE Concat(' ', CONCAT(Kontaktliste.Firma, ' ')) END) }) AS Kontaktname " &
                            "FROM Kontaktliste WHERE (Status = 'aktiv') OR (Status = 'gesperrt') ORDER BY KontaktID"
                ' The view returns just two columns, KontaktID and Kontaktname, and orders them by
                ' KontaktID.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Kontaktsuche kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' The window starts on the first of next month's month number, two years back. On
                ' 2025-03-15, ADD_MONTHS gives 2025-04-15, so the start is 2023-04-01. Periode is
                ' built as month/year without a leading zero, for example '4/2023'. Dates in 1900,
                ' the default for an unset Tag_der_Zuwendung, are excluded.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Spendenstatistikmonatlich AS " &
                           "SELECT YEAR(Tag_der_Zuwendung) AS Jahr, MONTH(Tag_der_Zuwendung) AS Monat, SUM(Betrag) AS Summe," &
                           "{ fn CONCAT({ fn CONCAT(CAST(EXTRACT(MONTH FROM Tag_der_Zuwendung) AS VARCHAR(10)), '/') }, CAST(EXTRACT(YEAR FROM  " &
                           "Tag_der_Zuwendung) AS VARCHAR(10))) } AS Periode FROM Spenden " &
                           "WHERE (YEAR(Tag_der_Zuwendung) > 1900) AND (Tag_der_Zuwendung >= Cast(CONCAT(CONCAT(CONCAT(YEAR(ADD_MONTHS(CURRENT_DATE(),1))-2, '-'),Month(ADD_MONTHS(CURRENT_DATE(),1))) ,'-01') AS DATETIME)) " &
                           "GROUP BY YEAR(Tag_der_Zuwendung), MONTH(Tag_der_Zuwendung) ORDER BY Jahr, Monat"
                ' CURRENT_DATE() and ADD_MONTHS are evaluated when the view is queried, so the
                ' window moves forward by one month each month. The rows come in time order from
                ' ORDER BY Jahr, Monat. Periode is text, so sorting by it alone would put '10/...'
                ' before '4/...'.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Spendenstatistikmonatlich kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Only contacts with Status 'aktiv' count here, unlike Firmenspenderabfrage, which
                ' also takes 'gesperrt'. Kategorie1 and Kategorie2 are scalar subqueries on
                ' Sonstigedaten. A contact with more than one Sonstigedaten row makes the query
                ' fail with "Subquery returns more than 1 row". A contact with none gets NULL in
                ' both columns.
                Sql_Stmt = "CREATE OR REPLACE VIEW " + DBPeldaTecName.Text + ".Firmenspenderauswahl AS SELECT Spenden.ID, Kontaktliste.ID AS KontaktNr, CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE(" &
                           "{ fn CONCAT({ fn CONCAT(Kontaktliste.Firma, ' ') }, Kontaktliste.Firma_Zusatz) })      ELSE Kontaktliste.Firma END AS Firma, " &
                           "Kontaktliste.Anr_Titel, CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Name, ',  ') }, Kontaktliste.Vorname) }) " &
                           "ELSE Kontaktliste.Name END AS Name, RTRIM_ORACLE(CASE WHEN Kontaktliste.Adresse_Zusatz IS NULL " &
                           "OR Kontaktliste.Adresse_Zusatz = '' THEN LTRIM_ORACLE(Kontaktliste.Adresse) ELSE LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Adresse, ', '), " &
                           "Kontaktliste.Adresse_Zusatz)) END) AS Adresse, Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Spenden.Betrag, Spenden.Tag_der_Zuwendung, " &
                           "Spenden.Bemerkungen, Kampagnen_1.Bezeichnung, Spendenart.Spendenart, Spendenzweck.Zweck, " &
                           "Kontaktliste.Bemerkungen AS Notiz, Kontaktliste.Email, Kontaktliste.Tel_gesch, Kontaktliste.Tel_priv, Kontaktliste.Mobil, Kontaktliste.Fax, " &
                           "Kontaktliste.Webseite AS Anredetext, Kontaktliste.CuraPatNr, Kontaktliste.Angeh_Name, " &
                           "(SELECT Bezeichnung FROM Kampagnen WHERE (Spenden.KampagnenID = ID)) AS Kampagne, " &
                           "(SELECT Name FROM Einrichtung WHERE (Spenden.EinrichtungID = ID)) AS Einrichtung, (SELECT Landesverband FROM Sonstigedaten WHERE (KontaktID = Kontaktliste.ID)) " &
                           "AS Kategorie1, (SELECT Arbeitskreis FROM Sonstigedaten AS Sonstigedaten_1  WHERE (KontaktID = Kontaktliste.ID)) AS Kategorie2 FROM Spenden " &
                           "INNER JOIN Kampagnen AS Kampagnen_1 ON Spenden.KampagnenID = Kampagnen_1.ID INNER JOIN " &
                           "Spendenart ON Spenden.SpendenartID = Spendenart.ID INNER JOIN " &
                           "Spendenzweck ON Spenden.SpendenzweckID = Spendenzweck.ID INNER JOIN " &
                           "Kontaktliste ON Spenden.KontaktID = Kontaktliste.ID INNER JOIN " &
                           "Zahlungsmethode ON Spenden.ZahlungsmethodeID = Zahlungsmethode.ID WHERE (Kontaktliste.Status = 'aktiv') AND (Kontaktliste.Firma <> '') AND (Kontaktliste.Firma IS NOT NULL) ORDER BY Name"
                ' The view shows neither the method name nor the payment and receipt columns of
                ' the Abfrage views, yet it still inner-joins Zahlungsmethode. A donation without
                ' a matching method row is therefore left out here too. Webseite appears as
                ' Anredetext.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Firmenspenderauswahl kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' The salutation column is named Anredetrext in this view, while
                ' Firmenspenderauswahl and Allespenderauswahl name it Anredetext. Readers must use
                ' the name of the view they query. The one-row-per-contact rule for Sonstigedaten
                ' from Firmenspenderauswahl applies here as well.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Spenderauswahl AS " &
                           "SELECT Spenden.ID, Kontaktliste.ID AS KontaktNr, Kontaktliste.Anr_Titel, CASE WHEN Kontaktliste.Vorname " &
                           "<> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Name, ',  ') },  " &
                           "Kontaktliste.Vorname) }) ELSE Kontaktliste.Name END AS Name, CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Firma, ' ') }, " &
                           "Kontaktliste.Firma_Zusatz) }) ELSE Kontaktliste.Firma END AS Firma, " &
                           "RTRIM_ORACLE(CASE WHEN Kontaktliste.Adresse_Zusatz IS NULL OR Kontaktliste.Adresse_Zusatz = '' THEN LTRIM_ORACLE(Kontaktliste.Adresse) ELSE LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Adresse, ', '), " &
                           "Kontaktliste.Adresse_Zusatz)) END) AS Adresse, Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Spenden.Betrag, " &
                           "Spenden.Tag_der_Zuwendung, Spenden.Bemerkungen, Kampagnen_1.Bezeichnung, Spendenart.Spendenart, Spendenzweck.Zweck, " &
                           "        Kontaktliste.Bemerkungen AS Notiz, Kontaktliste.Email, Kontaktliste.Tel_gesch, Kontaktliste.Tel_priv, Kontaktliste.Mobil, " &
                           "Kontaktliste.Fax, Kontaktliste.Webseite AS Anredetrext, Kontaktliste.CuraPatNr, Kontaktliste.Angeh_Name, " &
                           "(SELECT Bezeichnung FROM Kampagnen WHERE (Spenden.KampagnenID = ID)) AS Kampagne, " &
                           "(SELECT Name FROM Einrichtung WHERE (Spenden.EinrichtungID = ID)) AS Einrichtung, " &
                           "(SELECT Landesverband FROM Sonstigedaten WHERE (KontaktID = Kontaktliste.ID)) AS Kategorie1, " &
                           "(SELECT Arbeitskreis FROM Sonstigedaten AS Sonstigedaten_1 WHERE (KontaktID = Kontaktliste.ID)) AS Kategorie2 " &
                           "FROM Spenden INNER JOIN " &
                           "Kampagnen AS Kampagnen_1 ON Spenden.KampagnenID = Kampagnen_1.ID INNER JOIN " &
                           "Spendenart ON Spenden.SpendenartID = Spendenart.ID INNER JOIN " &
                           "Spendenzweck ON Spenden.SpendenzweckID = Spendenzweck.ID INNER JOIN " &
                           "Kontaktliste ON Spenden.KontaktID = Kontaktliste.ID INNER JOIN " &
                           "Zahlungsmethode ON Spenden.ZahlungsmethodeID = Zahlungsmethode.ID " &
                           "WHERE (Kontaktliste.Status = 'aktiv') AND (Kontaktliste.Firma = '' OR " &
                           "Kontaktliste.Firma IS NULL) ORDER BY Name"
                ' Spenderauswahl and Firmenspenderauswahl split the 'aktiv' donations by the same
                ' Firma test that splits the two Abfrage views. The Abfrage views also take
                ' 'gesperrt' contacts, so donations of 'gesperrt' contacts appear only in the
                ' Abfrage pair.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Spenderauswahl kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If


                ' COALESCE turns each missing name part into '', so a NULL part does not null the
                ' whole name, unlike the other views. Empty parts still leave their separator
                ' space in place: Anr_Titel 'Herr', Vorname '' and Name 'N' give 'Herr  N'. A
                ' donation appears only with a real date, a non-empty Bemerkungen and an
                ' EinrichtungID above 0. The seeded donation meets all three.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Spendenaufrufe AS " &
                             "SELECT Spenden.ID, Spenden.Tag_der_Zuwendung AS Datum, Spenden.KontaktID, LTRIM_ORACLE(RTRIM_ORACLE({ fn CONCAT({ fn CONCAT({ fn CONCAT({ fn CONCAT({ fn CONCAT(COALESCE " &
                             "(Kontaktliste.Anr_Titel,''), ' ') }, { fn CONCAT(COALESCE (Kontaktliste.Vorname, ''), ' ') }) }, { fn CONCAT(COALESCE " &
                             "(Kontaktliste.Name, ''), ' ') }) }, { fn CONCAT(COALESCE " &
                             "(Kontaktliste.Firma, ''), ' ') }) }, { fn CONCAT(COALESCE " &
                             "(Kontaktliste.Firma_Zusatz, ''), ' ') }) })) AS Name, Spenden.Bemerkungen, Spenden.Betrag, " &
                             "(SELECT Name FROM Einrichtung WHERE (Spenden.EinrichtungID = ID)) AS Einrichtung " &
                             "FROM Spenden INNER JOIN " &
                             "Kontaktliste ON Spenden.KontaktID = Kontaktliste.ID " &
                             "WHERE (Kontaktliste.Status = 'aktiv' OR " &
                             "Kontaktliste.Status = 'gesperrt') AND (Spenden.Tag_der_Zuwendung > '1900-01-01') AND " &
                             "(Spenden.Bemerkungen <> '') AND (Spenden.EinrichtungID > 0) " &
                             "ORDER BY Datum"

                ' Only Spenden and Kontaktliste are joined. Unlike the other donation views, a
                ' donation shows here even when its campaign, type, purpose or payment method row
                ' is missing. Name is trimmed on both sides, so the trailing blank after
                ' Firma_Zusatz is removed.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Spendenaufrufe kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Allespenderabfrage has the columns and joins of Firmenspenderabfrage without the
                ' Firma test. Each donation of an 'aktiv' or 'gesperrt' contact appears here once,
                ' whether the donor is a company or a private person. The two Status tests joined
                ' by OR are the whole WHERE clause, so their grouping needs no further
                ' parentheses.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Allespenderabfrage AS " &
                   "SELECT Spenden.ID, Kontaktliste.ID AS KontaktNr, " &
                   "CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Firma, ' ') }, Kontaktliste.Firma_Zusatz) }) " &
                   "ELSE Kontaktliste.Firma END AS Firma, Kontaktliste.Anr_Titel, " &
                   "CASE WHEN Kontaktliste.Vorname <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Name, ',  ') }, Kontaktliste.Vorname) }) " &
                   "ELSE Kontaktliste.Name END AS Name, RTRIM_ORACLE(CASE WHEN Kontaktliste.Adresse_Zusatz IS NULL OR Kontaktliste.Adresse_Zusatz = '' " &
                   "THEN LTRIM_ORACLE(Kontaktliste.Adresse) ELSE LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Adresse, ', '), Kontaktliste.Adresse_Zusatz)) " &
                   "END) AS Adresse, Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, Spenden.Betrag, " &
                   "Spenden.Betrag_in_Worten, Spenden.Bezahlt, Spenden.Tag_der_Zuwendung, Zahlungsmethode.Zahlungsmethode, Spenden.Kontoinhaber, " &
                   "Spenden.IBAN, Spenden.Spendenbesch_am, Spenden.Bemerkungen, Kampagnen_1.Bezeichnung, Spendenart.Spendenart, " &
                   "Spendenzweck.Zweck, Kontaktliste.Bemerkungen AS Notiz, Kontaktliste.Email, Kontaktliste.Tel_gesch, " &
                   "Kontaktliste.Tel_priv, Kontaktliste.Mobil, Kontaktliste.Fax, Kontaktliste.Webseite, Kontaktliste.CuraPatNr, " &
                   "Kontaktliste.Angeh_Name, (SELECT Bezeichnung FROM Kampagnen WHERE (Spenden.KampagnenID = ID)) AS Kampagne, " &
                   "(SELECT  Name FROM Einrichtung  WHERE (Spenden.EinrichtungID = ID)) AS Einrichtung FROM Spenden INNER JOIN " &
                   "Kampagnen AS Kampagnen_1 ON Spenden.KampagnenID = Kampagnen_1.ID INNER JOIN " &
                   "Spendenart ON Spenden.SpendenartID = Spendenart.ID INNER JOIN " &
                   "Spendenzweck ON Spenden.SpendenzweckID = Spendenzweck.ID INNER JOIN " &
                   "Kontaktliste ON Spenden.KontaktID = Kontaktliste.ID INNER JOIN " &
                   "Zahlungsmethode ON Spenden.ZahlungsmethodeID = Zahlungsmethode.ID " &
                   "WHERE (Kontaktliste.Status = 'aktiv') OR (Kontaktliste.Status = 'gesperrt') ORDER BY Name"

                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Allespenderabfrage kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Allespenderauswahl is the counterpart limited to 'aktiv' contacts. It has the
                ' Kategorie subqueries of the Auswahl views and so needs one Sonstigedaten row per
                ' contact. ORDER BY Name, Firma orders equal names by company.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Allespenderauswahl AS " &
                      "SELECT Spenden.ID, Kontaktliste.ID AS KontaktNr, CASE WHEN Kontaktliste.Firma_Zusatz <> '' THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Firma, " &
                      "' ') }, Kontaktliste.Firma_Zusatz) }) ELSE Kontaktliste.Firma END AS Firma, Kontaktliste.Anr_Titel, CASE WHEN Kontaktliste.Vorname <> '' " &
                      "THEN LTRIM_ORACLE({ fn CONCAT({ fn CONCAT(Kontaktliste.Name, ',  ') }, Kontaktliste.Vorname) }) ELSE Kontaktliste.Name END AS Name, " &
                      "RTRIM_ORACLE(CASE WHEN Kontaktliste.Adresse_Zusatz IS NULL OR Kontaktliste.Adresse_Zusatz = '' THEN LTRIM_ORACLE(Kontaktliste.Adresse) " &
                      "ELSE LTRIM_ORACLE(CONCAT(CONCAT(Kontaktliste.Adresse, ', '), Kontaktliste.Adresse_Zusatz)) END) AS Adresse, Kontaktliste.PLZ, Kontaktliste.Ort, " &
                      "Kontaktliste.Land, Spenden.Betrag, Spenden.Tag_der_Zuwendung, Spenden.Bemerkungen, Kampagnen_1.Bezeichnung, Spendenart.Spendenart, Spendenzweck.Zweck, " &
                      "        Kontaktliste.Bemerkungen AS Notiz, Kontaktliste.Email, Kontaktliste.Tel_gesch, Kontaktliste.Tel_priv, Kontaktliste.Mobil, Kontaktliste.Fax, " &
                      "Kontaktliste.Webseite AS Anredetext, Kontaktliste.CuraPatNr, Kontaktliste.Angeh_Name, (SELECT Bezeichnung FROM Kampagnen WHERE (Spenden.KampagnenID = ID)) " &
                      "AS Kampagne, (SELECT Name FROM Einrichtung WHERE (Spenden.EinrichtungID = ID)) AS Einrichtung, (SELECT Landesverband FROM Sonstigedaten " &
                      "WHERE (KontaktID = Kontaktliste.ID)) AS Kategorie1, (SELECT Arbeitskreis FROM Sonstigedaten AS Sonstigedaten_1 WHERE (KontaktID = Kontaktliste.ID)) " &
                      "AS Kategorie2 FROM Spenden INNER JOIN " &
                      "Kampagnen AS Kampagnen_1 ON Spenden.KampagnenID = Kampagnen_1.ID INNER JOIN Spendenart ON Spenden.SpendenartID = Spendenart.ID INNER JOIN   " &
                      "Spendenzweck ON Spenden.SpendenzweckID = Spendenzweck.ID INNER JOIN Kontaktliste ON Spenden.KontaktID = Kontaktliste.ID INNER JOIN " &
                      "Zahlungsmethode ON Spenden.ZahlungsmethodeID = Zahlungsmethode.ID WHERE (Kontaktliste.Status = 'aktiv') ORDER BY Name, Firma "
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Allespenderauswahl kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' Summe adds FLOAT amounts without rounding, unlike Verkaufsstatistik. The YEAR
                ' test drops donations still holding the column's default date. Grouping by year
                ' alone gives one row per year, ordered by Jahr.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Spendenstatistik AS " &
                           "SELECT YEAR(Tag_der_Zuwendung) AS Jahr, SUM(Betrag) AS Summe FROM Spenden " &
                           "WHERE (YEAR(Tag_der_Zuwendung) > 1900) GROUP BY YEAR(Tag_der_Zuwendung) ORDER BY Jahr"
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Spendenstatistik kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If


                ' Letzte_Zahlung is published as `Erste Zahlung`, Naechste_Zahlung as `Letzte
                ' Zahlung`, and Mitgliedsart as Spendenart. Consumers of this view use those
                ' names. There is no Status filter, so inactive Mitgliedsbeitraege rows are listed
                ' too. A NULL Firma_Zusatz makes the Firma column NULL.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Dauerspendenliste AS " &
                            "SELECT Kontaktliste.ID AS KontaktID, (SELECT Name FROM Einrichtung " &
                            "WHERE (ID = Kontaktliste.Angeh_EinrichtungID)) AS Einrichtung, { fn CONCAT({ fn CONCAT(LTRIM_ORACLE(RTRIM_ORACLE(Kontaktliste.Vorname)), " &
                            "' ') }, Kontaktliste.Name) } AS Name, { fn CONCAT({ fn CONCAT(LTRIM_ORACLE(RTRIM_ORACLE(Kontaktliste.Firma)), ' ') }, " &
                            "Kontaktliste.Firma_Zusatz) } AS Firma, Kontaktliste.PLZ, Kontaktliste.Ort, Mitgliedsbeitraege.Mitgliedsart AS Spendenart, " &
                            "Mitgliedsbeitraege.Beitrag AS Betrag, Mitgliedsbeitraege.Zahlung_Zeitraum AS Zahlweise, Mitgliedsbeitraege.Letzte_Zahlung AS `Erste Zahlung`, " &
                            "Mitgliedsbeitraege.Naechste_Zahlung AS `Letzte Zahlung`, Mitgliedsbeitraege.Bezahlt FROM Mitgliedsbeitraege INNER JOIN " &
                            "Kontaktliste ON Mitgliedsbeitraege.KontaktID = Kontaktliste.ID ORDER BY Name, Firma"

                ' RTRIM_ORACLE returns NULL for an empty result. A contact with Vorname ''
                ' therefore gets a NULL Name here, and one with Firma '' a NULL Firma; a NULL
                ' Vorname has the same effect on Name. The Einrichtung subquery reads the
                ' contact's Angeh_EinrichtungID, not the EinrichtungID of a donation.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Dauerspendenliste kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' The id column here is the Sonstigedaten id, not the contact id; the contact id
                ' is KontaktNr. The comma join with its WHERE condition behaves as an inner join,
                ' so only 'aktiv' contacts that have a Sonstigedaten row appear.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".gesamtauswahl AS " +
                            "SELECT  sonstigedaten.id, Kontaktliste.ID AS KontaktNr, Kontaktliste.Anr_Titel, Kontaktliste.Name, kontaktliste.Vorname, Kontaktliste.Firma, Kontaktliste.Firma_Zusatz, " &
                            "Kontaktliste.Adresse, Kontaktliste.Adresse_Zusatz,   " &
                            "Kontaktliste.PLZ, Kontaktliste.Ort, Kontaktliste.Land, " &
                       "Kontaktliste.Bemerkungen AS Notiz, Kontaktliste.Email, Kontaktliste.Tel_gesch, Kontaktliste.Tel_priv, Kontaktliste.Mobil, Kontaktliste.Webseite AS Anredetrext, " &
                       "Kontaktliste.CuraPatNr AS Nr, Kontaktliste.Angeh_Name AS Kontakttyp, sonstigedaten.Geburtsdatum, " &
                       "sonstigedaten.Eintrittsdatum, sonstigedaten.Austrittsdatum, sonstigedaten.Landesverband AS Kategorie1, sonstigedaten.Arbeitskreis AS Kategorie2 " &
                       "FROM kontaktliste,sonstigedaten WHERE (Kontaktliste.Status = 'aktiv') and Kontaktliste.ID=sonstigedaten.KontaktID ORDER BY NAME, Firma "
                ' The statement spells sonstigedaten and kontaktliste in lower case beside
                ' Kontaktliste. MariaDB treats these as one table only when table names are
                ' compared case-insensitively, which the lower_case_table_names setting decides.
                ' Column names ignore letter case, so NAME in ORDER BY is Name.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Gesamtauswahl kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

                ' UNION returns each distinct combination of HERSTELLER and GRUPPE1 to GRUPPE3
                ' once. Repeating the same SELECT adds no rows.
                Sql_Stmt = "CREATE OR REPLACE VIEW " & DBPeldaTecName.Text & ".Artikelgruppen AS " & "SELECT HERSTELLER, GRUPPE1, GRUPPE2, GRUPPE3 FROM Artikelimport UNION SELECT HERSTELLER, GRUPPE1, GRUPPE2, GRUPPE3 FROM  Artikelimport"
                ' The view has no id column, and each row is identified only by its four values.
                ' For duplicate removal, UNION treats NULLs as equal, so two rows with NULL in the
                ' same places and equal other values merge into one.
                ErrorText = ExecSQLSQLMySql_NewDB(Sql_Stmt, Admin.Text, AdminPW.Text, DBPeldaTecName.Text)
                If Not ErrorText = "" Then
                    RadMessageBox.Show(Me, "Der View Artikelgruppen kann nicht initialisiert werden. Ursache: " & ErrorText, "Fehler")
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, so this box shows
            ' more detail than the messages built from returned text. Exceptions from the first
            ' CREATE DATABASE or the DROP never reach it, because those calls run before the Try.
            RadMessageBox.Show(Me, "Ihre Datenbank wurde nicht angelegt. Ursache: " & ex.ToString, "Fehler")
            Exit Sub
        End Try

        ' This message is reached only when every step succeeded, because each failure above
        ' leaves through Exit Sub.
        RadMessageBox.Show(Me, "Ihre Datenbank " & DBPeldaTecName.Text & " wurde für den App-Benutzer 'BDPMGTUSER' mit dem Passwort '" & PWRenverelMgtuser.Text & "' angelegt." &
                           vbCrLf & "Verwenden Sie für die App-Anmeldung den Benutzer 'admin' mit dem Passwort 'Peldatec'! Das Passwort können Sie direkt auf der Anmeldeseite ändern." & vbCrLf &
                           "Nur über den 'admin'-Benutzer können jetzt noch die Einstellungen geändert werden." & vbCrLf &
                           "Unter 'Einstellungen' können Sie als 'admin'-Benutzer weitere Benutzer anlegen." & vbCrLf &
                           "Ihre Einstellungen werden jetzt automatisch gespeichert!", "Information")

        ' RadButton2_Click runs only after a complete run, with this click's sender and arguments.
        RadButton2_Click(sender, e)

    End Sub

End Class
