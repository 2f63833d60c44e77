Imports MelvoVan.Common
Imports MelvoVan.CUZOService
Imports MelvoVan.Extensions
Imports System.Data.OleDb
Imports MelvoVan.CUZOService.LkData
Imports PdfFileWriter
Imports MelvoVan.Common.ClassPDF
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports MelvoVan.CUZOService.UzivatelskeJmeno
Imports MelvoVan.CUZOService.PlneniPoukazu

Namespace eOckovani
Partial Public Class ClasseOckovani

#Region "== PRIVATE METHODS =="

#End Region

#Region "== MDB METHODS =="

    ''' <summary>
    ''' Writes one row into the EOCKOVANI table of the clinic's Access database. It combines the
    ''' vaccination input, the patient, the doctor's access data, the sent message and the
    ''' register's confirmation. Only dose slot 01 gets real values. Slots 02 and 03, the REZ
    ''' columns and several patient fields are written as empty strings or DBNull.
    ''' </summary>
    Private Shared Sub InsertZaznamOckovaniMdb(ByRef zalozitZaznamOckovaniVstup As TypZalozitZaznamOckovaniVstup,
                                       ByRef pacient As Common.ClassDekl.TypPacientEOckovani,
                                       ByRef pristupoveUdaje As Common.ClassDekl.TypPristupoveUdaje,
                                       ByRef zalozeniOckovaniDotaz As zalozeni_ockovani_dotaz_type,
                                       ByRef ulozeniDokladuOdpoved As ulozeni_dokladu_odpoved_type)
        ' Everything, including building the parameter array, sits inside this Try, so an
        ' exception raised while reading the inputs or formatting a value ends in the handler
        ' below and no row is written. The method only reads its ByRef arguments and never assigns
        ' to them, so the caller's variables come back unchanged. Parameter types are not set
        ' explicitly, so OleDb infers each one from its value: string fields go through ToSql,
        ' dates go in as Date values, and Mnozstvi keeps whatever type the input declares.
        Try
            ' OleDb binds parameters by position, not by name, so this array must stay in exactly
            ' the same order as the column list and placeholders in the INSERT below. Adding,
            ' removing or reordering a column means changing all three together, or values go
            ' silently into the wrong columns.
            Dim prm As OleDbParameter() = {New OleDbParameter("@certsn", pristupoveUdaje.CertSn.ToSql),
                                            New OleDbParameter("@certsubj", pristupoveUdaje.CertSubj.ToSql),
                                            New OleDbParameter("@suklsn", pristupoveUdaje.SuklSn.ToSql),
                                            New OleDbParameter("@suklsubj", pristupoveUdaje.SuklSubj.ToSql),
                                            New OleDbParameter("@rc", pacient.Rc.ToSql),
                                            New OleDbParameter("@cp", pacient.Cp.ToSql),
                                            New OleDbParameter("@pri", pacient.Pri.ToSql),
                                            New OleDbParameter("@jme", pacient.Jme.ToSql),
                                            New OleDbParameter("@cispop", pacient.CisPop.ToSql),
                                            New OleDbParameter("@cisevi", ""),
                                            New OleDbParameter("@cisori", ""),
                                            New OleDbParameter("@obec", pacient.Mis.ToSql),
                                            New OleDbParameter("@ulice", pacient.Uli.ToSql),
                                            New OleDbParameter("@okres", ""),
                                            New OleDbParameter("@castobce", ""),
                                            New OleDbParameter("@psc", pacient.Psc.ToSql),
                                            New OleDbParameter("@datnar", pacient.Dna.Date),
                                            New OleDbParameter("@cislodokl", zalozitZaznamOckovaniVstup.CisloDokladu.ToSql),
                                            New OleDbParameter("@druhdokl", zalozitZaznamOckovaniVstup.DruhDokladu.ToSql),
                                            New OleDbParameter("@rob", ""),
                                            New OleDbParameter("@tel", Replace(pacient.TelM, " ", "").ToSql),
                                            New OleDbParameter("@email", pacient.Email.ToSql),
                                            New OleDbParameter("@poh", pacient.Poh.ToSql),
                                            New OleDbParameter("@notif", ""),
                                            New OleDbParameter("@ockovaciprukaz", zalozitZaznamOckovaniVstup.OckovaciPrukaz.ToSql),
                                            New OleDbParameter("@zp", pacient.Poj.ToSql),
                                            New OleDbParameter("@kod", zalozitZaznamOckovaniVstup.Kod.ToSql),
                                            New OleDbParameter("@nazev", zalozitZaznamOckovaniVstup.Nazev.ToSql),
                                            New OleDbParameter("@mnozstvi", zalozitZaznamOckovaniVstup.Mnozstvi),
                                            New OleDbParameter("@mj", zalozitZaznamOckovaniVstup.Mj.ToSql),
                                            New OleDbParameter("@koddavky_01", DBNull.Value),
                                            New OleDbParameter("@onemocneni_01", zalozitZaznamOckovaniVstup.Onemocneni.ToSql),
                                            New OleDbParameter("@poradidavky_01", zalozitZaznamOckovaniVstup.PoradiDavky.ToSql),
                                            New OleDbParameter("@datpristidavka_od_01", IIf(Platne_Datum(zalozitZaznamOckovaniVstup.DatumPristiDavkyOd.ToString("dd.MM.yyyy"), False, ""), zalozitZaznamOckovaniVstup.DatumPristiDavkyOd, DBNull.Value)),
                                            New OleDbParameter("@datpristidavky_do_01", IIf(Platne_Datum(zalozitZaznamOckovaniVstup.DatumPristiDavkyDo.ToString("dd.MM.yyyy"), False, ""), zalozitZaznamOckovaniVstup.DatumPristiDavkyDo, DBNull.Value)),
                                            New OleDbParameter("@koddavky_02", DBNull.Value),
                                            New OleDbParameter("@onemocneni_02", ""),
                                            New OleDbParameter("@poradidavky_02", ""),
                                            New OleDbParameter("@datpristidavka_od_02", DBNull.Value),
                                            New OleDbParameter("@datpristidavky_do_02", DBNull.Value),
                                            New OleDbParameter("@koddavky_03", DBNull.Value),
                                            New OleDbParameter("@onemocneni_03", ""),
                                            New OleDbParameter("@poradidavky_03", ""),
                                            New OleDbParameter("@datpristidavka_od_03", DBNull.Value),
                                            New OleDbParameter("@datpristidavky_do_03", DBNull.Value),
                                            New OleDbParameter("@uhrada", zalozitZaznamOckovaniVstup.Uhrada.ToSql),
                                            New OleDbParameter("@ockujici_uzivatel", pristupoveUdaje.IdLekar.ToSql),
                                            New OleDbParameter("@ockujici_icz", pristupoveUdaje.Icz.ToSql),
                                            New OleDbParameter("@ockujici_icp", zalozitZaznamOckovaniVstup.Icp.ToSql),
                                            New OleDbParameter("@ockujici_pzs", pristupoveUdaje.Pzs.ToSql),
                                            New OleDbParameter("@ockujici_tel", pristupoveUdaje.Telefon.ToSql),
                                            New OleDbParameter("@ockujici_email", pristupoveUdaje.Email.ToSql),
                                            New OleDbParameter("@ockujici_odb", pristupoveUdaje.Odbornost.ToSql),
                                            New OleDbParameter("@ockujici_oddel", pristupoveUdaje.Oddeleni.ToSql),
                                            New OleDbParameter("@datapl", zalozitZaznamOckovaniVstup.DatumAplikace.Date),
                                            New OleDbParameter("@datexp", zalozitZaznamOckovaniVstup.Exspirace.Date),
                                            New OleDbParameter("@sarze", zalozitZaznamOckovaniVstup.Sarze.ToSql),
                                            New OleDbParameter("@cestapodani", zalozitZaznamOckovaniVstup.CestaPodani.ToSql),
                                            New OleDbParameter("@mistopodani", zalozitZaznamOckovaniVstup.MistoPodani.ToSql),
                                            New OleDbParameter("@stranapodani", zalozitZaznamOckovaniVstup.StranaPodani.ToSql),
                                            New OleDbParameter("@kvadrantpodani", zalozitZaznamOckovaniVstup.KvadrantPodani.ToSql),
                                            New OleDbParameter("@cleneni", zalozitZaznamOckovaniVstup.CleneniOckovani.ToSql),
                                            New OleDbParameter("@puvod", zalozitZaznamOckovaniVstup.Puvod.ToSql),
                                            New OleDbParameter("@ockovaci_schema", zalozitZaznamOckovaniVstup.OckovaciSchema.ToSql),
                                            New OleDbParameter("@pozn", zalozitZaznamOckovaniVstup.Pozn.ToSql),
                                            New OleDbParameter("@id_pripravy", zalozitZaznamOckovaniVstup.IdPripravy.ToSql),
                                            New OleDbParameter("@id_zpravy", zalozeniOckovaniDotaz.Zprava.ID_Zpravy.ToSql),
                                            New OleDbParameter("@odeslano", zalozeniOckovaniDotaz.Zprava.Odeslano.Date),
                                            New OleDbParameter("@verze", zalozeniOckovaniDotaz.Zprava.Verze.ToSql),
                                            New OleDbParameter("@sw_klienta", zalozeniOckovaniDotaz.Zprava.SW_Klienta.ToSql),
                                            New OleDbParameter("@id_dokladu", ulozeniDokladuOdpoved.Doklad.ID_Dokladu.ToSql),
                                            New OleDbParameter("@id_prijato", ulozeniDokladuOdpoved.ZpravaOdpoved.ID_Zpravy.ToSql),
                                            New OleDbParameter("@del", "0"),
                                            New OleDbParameter("@rez01", ""),
                                            New OleDbParameter("@rez02", ""),
                                            New OleDbParameter("@rez03", ""),
                                            New OleDbParameter("@rez04", ""),
                                            New OleDbParameter("@rez05", ""),
                                            New OleDbParameter("@rez06", ""),
                                            New OleDbParameter("@rez07", DBNull.Value),
                                            New OleDbParameter("@rez08", DBNull.Value),
                                            New OleDbParameter("@rez09", DBNull.Value),
                                            New OleDbParameter("@rez10", DBNull.Value)
                                            }

            ' A new connection is opened for each insert and closed when the Using block ends. The
            ' file is located from CestaData and KartotekaMdb, so both must point to an existing
            ' database that has an EOCKOVANI table.
            Using cn As New OleDbConnection(CombineConnStr(zalozitZaznamOckovaniVstup.CestaData, zalozitZaznamOckovaniVstup.KartotekaMdb))
                ' Open fails if the file built by CombineConnStr is missing or locked, or if the
                ' OLE DB provider is not available. The exception then leaves both Using blocks,
                ' which close and dispose the connection, and reaches the Catch below.
                cn.Open()
                ' The statement is assembled only from fixed literals. No input value is
                ' concatenated into it, and every patient, doctor and vaccination value travels
                ' through prm instead.
                Dim sql As String = ""
                ' The column order here must match the placeholder order in the VALUES part and
                ' the order of prm. The parameter names are only labels for readers.
                sql = "INSERT INTO EOCKOVANI (CERTSN,CERTSUBJ,SUKLSN,SUKLSUBJ,RC,CP,PRI,JME,CISPOP,CISEVI,CISORI,OBEC,ULICE,OKRES,CASTOBCE,PSC,DATNAR,"
                ' TEL receives the patient's mobile number with all spaces removed, so a number
                ' typed in groups of digits is stored as one unbroken run. CISLODOKL, DRUHDOKL and
                ' OCKOVACIPRUKAZ come from the vaccination input, ZP comes from the patient's Poj
                ' field, and ROB and NOTIF always get empty strings.
                sql += "CISLODOKL,DRUHDOKL,ROB,TEL,EMAIL,POH,NOTIF,OCKOVACIPRUKAZ,ZP,KOD,NAZEV,MNOZSTVI,MJ,"
                ' Slot 01 holds this dose. Disease and dose order come from the input, and
                ' KODDAVKY_01 is always DBNull. Each next-dose date is stored only when
                ' Platne_Datum accepts it after it is formatted as dd.MM.yyyy; otherwise DBNull is
                ' stored. IIf evaluates both branches and returns Object, so the parameter value
                ' is either the Date itself or DBNull.
                sql += "KODDAVKY_01,ONEMOCNENI_01,PORADIDAVKY_01,DATPRISTIDAVKA_OD_01,DATPRISTIDAVKY_DO_01,"
                ' Slot 02 is written as a blank slot. Its text columns get empty strings and its
                ' code and date columns get DBNull, so an empty ONEMOCNENI_02 in a row written
                ' here marks an unused slot.
                sql += "KODDAVKY_02,ONEMOCNENI_02,PORADIDAVKY_02,DATPRISTIDAVKA_OD_02,DATPRISTIDAVKY_DO_02,"
                ' Slot 03 is blanked the same way as slot 02. UHRADA, at the end of this line,
                ' takes the payment value from the vaccination input.
                sql += "KODDAVKY_03,ONEMOCNENI_03,PORADIDAVKY_03,DATPRISTIDAVKA_OD_03,DATPRISTIDAVKY_DO_03,UHRADA,"
                ' The OCKUJICI columns describe the vaccinating doctor and come from
                ' pristupoveUdaje, except OCKUJICI_ICP, which is taken from the vaccination input.
                ' OCKUJICI_UZIVATEL stores IdLekar.
                sql += "OCKUJICI_UZIVATEL,OCKUJICI_ICZ,OCKUJICI_ICP,OCKUJICI_PZS,OCKUJICI_TEL,OCKUJICI_EMAIL,OCKUJICI_ODB,OCKUJICI_ODDEL,"
                ' DATAPL and DATEXP receive only the date part of the application and expiry
                ' values, so any time of day is dropped. DATNAR is handled the same way.
                sql += "DATAPL,DATEXP,SARZE,CESTAPODANI,MISTOPODANI,STRANAPODANI,KVADRANTPODANI,CLENENI,PUVOD,OCKOVACI_SCHEMA,POZN,"
                ' ID_ZPRAVY, ODESLANO, VERZE and SW_KLIENTA are copied from the message sent to
                ' the register, while ID_DOKLADU and ID_PRIJATO come from its reply. This means
                ' the reply object must already be filled when this method runs. ODESLANO keeps
                ' only the date of sending, without the time. DEL is written as the string "0" for
                ' every new row.
                sql += "ID_PRIPRAVY,ID_ZPRAVY,ODESLANO,VERZE,SW_KLIENTA,ID_DOKLADU,ID_PRIJATO,DEL,"
                ' REZ01 to REZ06 get empty strings and REZ07 to REZ10 get DBNull, which matches
                ' the last ten entries of prm.
                sql += "REZ01,REZ02,REZ03,REZ04,REZ05,REZ06,REZ07,REZ08,REZ09,REZ10) VALUES ("
                ' The VALUES placeholders start here. Each line mirrors the column line above it
                ' group by group, so an edit to one column line can be checked against the
                ' placeholder line in the same position.
                sql += "@certsn,@certsubj,@suklsn,@suklsubj,@rc,@cp,@pri,@jme,@cispop,@cisevi,@cisori,@obec,@ulice,@okres,@castobce,@psc,@datnar,"
                sql += "@cislodokl,@druhdokl,@rob,@tel,@email,@poh,@notif,@ockovaciprukaz,@zp,@kod,@nazev,@mnozstvi,@mj,"
                sql += "@koddavky_01,@onemocneni_01,@poradidavky_01,@datpristidavka_od_01,@datpristidavky_do_01,"
                sql += "@koddavky_02,@onemocneni_02,@poradidavky_02,@datpristidavka_od_02,@datpristidavky_do_02,"
                sql += "@koddavky_03,@onemocneni_03,@poradidavky_03,@datpristidavka_od_03,@datpristidavky_do_03,@uhrada,"
                sql += "@ockujici_uzivatel,@ockujici_icz,@ockujici_icp,@ockujici_pzs,@ockujici_tel,@ockujici_email,@ockujici_odb,@ockujici_oddel,"
                sql += "@datapl,@datexp,@sarze,@cestapodani,@mistopodani,@stranapodani,@kvadrantpodani,@cleneni,@puvod,@ockovaci_schema,@pozn,"
                sql += "@id_pripravy,@id_zpravy,@odeslano,@verze,@sw_klienta,@id_dokladu,@id_prijato,@del,"
                sql += "@rez01,@rez02,@rez03,@rez04,@rez05,@rez06,@rez07,@rez08,@rez09,@rez10)"
                ' The command is disposed at the end of its own Using block, before the outer
                ' block closes the connection.
                Using cm As New OleDbCommand(sql, cn)
                    ' AddRange appends the parameters in array order, and that is the order OleDb
                    ' uses to bind them to the placeholders.
                    If prm IsNot Nothing Then cm.Parameters.AddRange(prm)
                    ' The affected-row count returned by ExecuteNonQuery is discarded. A database
                    ' error, such as a missing column or a type mismatch, shows up as an exception
                    ' instead and goes to the Catch.
                    cm.ExecuteNonQuery()
                    ' Lets Windows Forms process pending window messages after the insert, so the
                    ' form does not appear frozen while records are saved.
                    Application.DoEvents()
                End Using
            End Using

        Catch ex As Exception
            ' Exceptions are not rethrown, so the caller cannot tell from this call whether the
            ' row was saved. The error is logged and also passed to Zapis_Chyby_do_Answer_TMP
            ' together with this method's name.
            Logger.Error(ex)
            ' Only the message text goes to Zapis_Chyby_do_Answer_TMP, while Logger receives the
            ' full exception. The method name is passed as a literal, so it has to be updated by
            ' hand if the method is renamed.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "InsertZaznamOckovaniMdb")
        End Try
    End Sub

#End Region

End Class
End Namespace
