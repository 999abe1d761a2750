' Helper routines for stock documents, the KPD code list and company pricing, all working on data
' read through the DRATATO data layer and the frm_BASE_DB_Get loading dialog. Two functions share
' the global G_KPD_Sifrarnik: whichever runs first builds it, and later calls reuse it. The
' warehouse export reads one document, writes a header and its items to the database named by the
' EXTERN_SWING setting, and then flags the source document as exported. The company routines
' return a discount, a payment delay and a special price list through ByRef arguments, and
' GetCompanyArticalData resolves a single article against that list.
Imports System.Drawing.Printing

Partial Public Module mod_Functions

    ''' <summary>
    ''' Returns True only for a 13-digit string whose last digit matches the checksum of the first
    ''' twelve. Weights are 1 at even indices and 3 at odd indices. For 4006381333931 the sum is 89,
    ''' (10 - 9) Mod 10 = 1, and that equals the last digit.
    ''' </summary>
    Public Function IsValidEAN13(ByVal barcode As String) As Boolean
        ' Char.IsDigit also accepts non-ASCII digits that Integer.Parse can reject, and the Catch
        ' turns any such failure into False instead of an exception.
        Try
            ' Provjerava osnovni format
            If String.IsNullOrWhiteSpace(barcode) OrElse barcode.Length <> 13 OrElse Not barcode.All(AddressOf Char.IsDigit) Then
                Return False
            End If

            ' Izračunaj kontrolnu znamenku
            Dim suma = 0
            For i As Integer = 0 To 11
                Dim digit = Integer.Parse(barcode(i).ToString())
                suma += If(i Mod 2 = 0, digit, digit * 3)
            Next

            ' The outer Mod maps a sum that is already a multiple of ten to 0 rather than 10. For
            ' example, a sum of 90 gives (10 - 0) Mod 10 = 0.
            Dim kontrolniIzracun = (10 - (suma Mod 10)) Mod 10
            Dim zadnjaZnamenka = Integer.Parse(barcode(12).ToString())
            Return kontrolniIzracun = zadnjaZnamenka
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Shows the KPD picker and returns the chosen code and name. Cancel or an error returns a
    ''' KPD_ITEM with its fields left at their defaults, and errors are also shown in a message box.
    ''' </summary>
    Public Function KPD_Get_ITEM() As KPD_ITEM
        Dim res As New KPD_ITEM
        Try
            ' Builds the shared code list on first use. The view is taken from the table loaded
            ' just before it, so the table must be assigned first. The same block appears in
            ' KPD_Get_Row_FullDatatable_By_KPD_SIFRA, so any change here must be made there too.
            If G_KPD_Sifrarnik Is Nothing Then
                Dim DAL = New DRATATO.DAL_DB_BASE_MODUL(DRATATO.mod_Global.G_ConString)
                G_KPD_Sifrarnik = New cls_KPD_SIFRARNIK
                G_KPD_Sifrarnik.RAW_DATATABLE = DAL.FIN_KPD_GetByFilter(0)
                G_KPD_Sifrarnik.RAW_DATAVIEW = G_KPD_Sifrarnik.RAW_DATATABLE.DefaultView
                G_KPD_Sifrarnik.KPD_Fill_FULL_DATATABLE()
                G_KPD_Sifrarnik.KPD_Fill_REST_DATATABLE()
            End If
            Dim FRM_KPD As New frm_KPD_LISTA
            FRM_KPD.SetData(G_KPD_Sifrarnik)
            If FRM_KPD.ShowDialog() = DialogResult.OK Then
                res.SIFRA = FRM_KPD.CHOSED_SIFRA
                res.NAZIIV = FRM_KPD.CHOSED_NAME
            End If
            FRM_KPD.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Returns a six-line description of a KPD code's hierarchy, with each level indented two
    ''' spaces deeper than the one above. An empty code returns "", an unknown code returns a fixed
    ''' message, and an exception returns its message text, so callers get text in every case and
    ''' cannot tell an error from a normal result by type.
    ''' </summary>
    Public Function KPD_Get_Row_FullDatatable_By_KPD_SIFRA(sifra As String) As String
        Dim res As String = ""
        Try
            Dim dRow As DataRow
            If G_KPD_Sifrarnik Is Nothing Then
                Dim DAL = New DRATATO.DAL_DB_BASE_MODUL(DRATATO.mod_Global.G_ConString)
                G_KPD_Sifrarnik = New cls_KPD_SIFRARNIK
                G_KPD_Sifrarnik.RAW_DATATABLE = DAL.FIN_KPD_GetByFilter(0)
                G_KPD_Sifrarnik.RAW_DATAVIEW = G_KPD_Sifrarnik.RAW_DATATABLE.DefaultView
                G_KPD_Sifrarnik.KPD_Fill_FULL_DATATABLE()
                G_KPD_Sifrarnik.KPD_Fill_REST_DATATABLE()
            End If
            If sifra <> "" Then
                dRow = G_KPD_Sifrarnik.Get_Row_FullDatatable_By_KPD_SIFRA(sifra)
                If dRow IsNot Nothing Then
                    Dim sifra_A As String = DRATATO.mod_Global.GetStringValue(dRow, "A_SIFRA")
                    Dim NAZIV_A As String = DRATATO.mod_Global.GetStringValue(dRow, "A_NAZIV")
                    Dim sifra_00 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00_SIFRA")
                    Dim NAZIV_00 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00_NAZIV")
                    Dim sifra_00x0 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x0_SIFRA")
                    Dim NAZIV_00x0 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x0_NAZIV")
                    Dim sifra_00x00 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x00_SIFRA")
                    Dim NAZIV_00x00 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x00_NAZIV")
                    Dim sifra_00x00x0 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x00x0_SIFRA")
                    Dim NAZIV_00x00x0 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x00x0_NAZIV")
                    Dim sifra_00x00x00 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x00x00_SIFRA")
                    Dim NAZIV_00x00x000 As String = DRATATO.mod_Global.GetStringValue(dRow, "col_00x00x00_NAZIV")
                    '(11) DJELATNOSTI, PRERADA I SLIČNO
                    'Reciklaža iz otpada – vunasta vlakna (klasifikacija se temelji na MKD-u)
                    '(38.11) Sakupljanje otpada koji nije opasan
                    '(38.11.0) Sakupljanje otpada koji nije opasan
                    '(38.11.00) Sakupljanje otpada koji nije opasan
                    res = "(" & sifra_A & ")  " & NAZIV_A & vbNewLine +
                          "  " + "(" & sifra_00 & ")  " & NAZIV_00 & vbNewLine +
                          "    " + "(" & sifra_00x0 & ")  " & NAZIV_00x0 & vbNewLine +
                          "      " + "(" & sifra_00x00 & ")  " & NAZIV_00x00 & vbNewLine +
                          "        " + "(" & sifra_00x00x0 & ")  " & NAZIV_00x00x0 & vbNewLine +
                          "          " + "(" & sifra_00x00x00 & ")  " & NAZIV_00x00x000
                Else
                    res = "Šifra nije nađena u listi KPD-a!"
                End If
            End If
        Catch ex As Exception
            res = ex.Message
        End Try
        Return res
    End Function
    ''' <summary>
    ''' Exports one warehouse document and returns "" on success or an error text otherwise. A
    ''' single query result supplies both the header, taken from row 0, and the items, one per row.
    ''' The header insert returns an id that links every item written afterwards. An empty result
    ''' makes Rows(0) throw, and the Catch returns that message.
    ''' </summary>
    Public Function SWING_EXPORT_ROBNI_DOCUMENT(ByVal iSDZ_ID As Integer) As String
        Dim res As String = ""
        Try
            ' An empty external connection setting disables the export entirely.
            If DRATATO.mod_Global.G_Postavke_LOCAL.EXTERN_SWING = "" Then
                res = "NEDOSTUPNA OPCIJA!"
                Return res
            End If
            Dim filter As New DRATATO.BASE_FILTER
            filter.ID = iSDZ_ID
            Dim FRM As New frm_BASE_DB_Get
            FRM.SetAction(DATA_ACTION.ACTION_SKLADISNI_DOCUMENT_HEADER_MASTER_GET, filter)
            FRM.ShowDialog()
            If FRM.isOK Then
                Dim dt As DataTable = FRM.ResObj
                Dim s_Skladiste As String = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA")
                ' Each early return disposes the dialog itself, because these paths skip the
                ' Dispose call at the end.
                If s_Skladiste = "" Then
                    res = "Nije postavljena šifra skladišta!"
                    FRM.Dispose()
                    Return res
                End If
                Dim wms_hraed As New cls_SWING_WMS_ZAGLAVLJE
                Dim doc_type As Integer
                doc_type = DRATATO.mod_Global.GetValue(dt.Rows(0), "SDZ_DOCUMENT_ID")
                ' Sets the document kind from the type: 1 becomes "U11" and 7 becomes "U91". Type
                ' 2 uses the cost-centre code and type 3 the profit-centre code, and each is
                ' required. Every other type is rejected.
                If doc_type = 1 Then
                    wms_hraed.VrstaDokumenta = "U11"
                ElseIf doc_type = 2 Then
                    'provjeri sifru mjesta troska!!!
                    Dim s_MT_sifra As String = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "MT_SIFRA_VANJSKA")
                    If s_MT_sifra = "" Then
                        res = "Nije postavljena šifra mjesta troška!"
                        FRM.Dispose()
                        Return res
                    End If
                    wms_hraed.VrstaDokumenta = s_MT_sifra
                ElseIf doc_type = 3 Then
                    'provjeri sifru profitnog centra!!!
                    Dim s_PC_sifra As String = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "PC_SIFRA_VANJSKA")
                    If s_PC_sifra = "" Then
                        res = "Nije postavljena šifra profitnog centra!"
                        FRM.Dispose()
                        Return res
                    End If
                    wms_hraed.VrstaDokumenta = s_PC_sifra
                ElseIf doc_type = 7 Then
                    wms_hraed.VrstaDokumenta = "U91"
                Else
                    res = "Nije podržan dokument za prijenos!"
                    FRM.Dispose()
                    Return res
                End If
                If doc_type = 1 Then
                    wms_hraed.SkladisteSifra = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA")
                    wms_hraed.SkladisteSifra2 = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA_2")
                Else
                    If doc_type = 2 Then
                        wms_hraed.SkladisteSifra = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA")
                        wms_hraed.SkladisteSifra2 = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA_2")
                    Else
                        If doc_type = 3 Then
                            wms_hraed.SkladisteSifra = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA")
                            wms_hraed.SkladisteSifra2 = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA_2")
                        Else
                            ' Only type 7 writes the two warehouse codes swapped. Every other type
                            ' keeps SKL_SIFRA first.
                            If doc_type = 7 Then
                                wms_hraed.SkladisteSifra = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA_2")
                                wms_hraed.SkladisteSifra2 = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA")
                            Else
                                wms_hraed.SkladisteSifra = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA")
                                wms_hraed.SkladisteSifra2 = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA_2")
                            End If

                        End If

                    End If

                End If

                wms_hraed.PoslovnaGodina = DRATATO.mod_Global.GetValue(dt.Rows(0), "SDZ_GODINA")
                wms_hraed.SO_LABEL = DRATATO.mod_Global.GetValue(dt.Rows(0), "SO_LABEL")
                wms_hraed.BrojDokumenta = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SDZ_PARTNER_DOCUMENT_NAME")
                Dim S As String = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SN_LABEL")
                ' Appends the SN label to the partner document number unless the label is empty or
                ' already equal to it. For example, "R-12" and "OTP-5" give "R-12- OTP-5", while
                ' an empty number simply takes "OTP-5".
                If S <> "" And S <> wms_hraed.BrojDokumenta Then
                    If wms_hraed.BrojDokumenta = "" Then
                        wms_hraed.BrojDokumenta = S
                    Else
                        wms_hraed.BrojDokumenta &= "- " & S
                    End If

                End If

                wms_hraed.TELRAVO_DOC_NAME = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SDZ_LABEL")
                wms_hraed.DatumDokumenta = DRATATO.mod_Global.GetValue(dt.Rows(0), "SDZ_DATE_DOCUMENT")
                wms_hraed.SDZ_UUID = DRATATO.mod_Global.GetValue(dt.Rows(0), "SDZ_UUID")
                ' Type 2 reads the partner data from the columns ending in _SN. The other types
                ' use the plain columns.
                If doc_type = 2 Then
                    wms_hraed.PoslovniPartnerOib = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "OIB_SN")
                    wms_hraed.PoslovniPartnerNaziv = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "CompanyName_SN")
                    wms_hraed.PoslovniPartnerAdresa = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRES_STREET_SN")
                    wms_hraed.PoslovniPartnerZIP = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRES_POSTALCODE_SN")
                    wms_hraed.PoslovniPartnerMjesto = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRESS_CITY_SN")
                    wms_hraed.PoslovniPartnerDrzava = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRES_COUNTRY_SN")
                Else
                    wms_hraed.PoslovniPartnerOib = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "OIB")
                    wms_hraed.PoslovniPartnerNaziv = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "CompanyName")
                    wms_hraed.PoslovniPartnerAdresa = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRES_STREET")
                    wms_hraed.PoslovniPartnerZIP = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRES_POSTALCODE")
                    wms_hraed.PoslovniPartnerMjesto = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRESS_CITY")
                    wms_hraed.PoslovniPartnerDrzava = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "ADDRES_COUNTRY")
                End If
                wms_hraed.DOC_NC = DRATATO.mod_Global.GetValue(dt.Rows(0), "DOC_NV")
                wms_hraed.DOC_VPC = DRATATO.mod_Global.GetValue(dt.Rows(0), "DOC_VV")
                wms_hraed.DOC_MPC = DRATATO.mod_Global.GetValue(dt.Rows(0), "DOC_MV")
                wms_hraed.DOC_RABAT = DRATATO.mod_Global.GetValue(dt.Rows(0), "")
                wms_hraed.DOC_PN = DRATATO.mod_Global.GetValue(dt.Rows(0), "DOC_PN")
                wms_hraed.PREDMET_NALOGA = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "PREDMET_NALOGA")
                'kreiraj zaglavlje!
                Dim DAL As New DAL_DB_FINANCE(DRATATO.mod_Global.G_Postavke_LOCAL.EXTERN_SWING)
                ' The id returned for the header is stored on every item, and all writes go
                ' through this one DAL instance.
                Dim wms_id = DAL.PRODUX_SWING_WMS_IU(wms_hraed)
                Dim I As Integer
                For I = 0 To dt.Rows.Count - 1 Step 1
                    Dim wms_item As New cls_SWING_WMS_STAVKA
                    wms_item.DOC_TYPE_ID = doc_type
                    wms_item.SDS_UUID = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_UUID")
                    wms_item.dok_wms_id = wms_id
                    wms_item.ART_SIFRA = DRATATO.mod_Global.GetStringValue(dt.Rows(I), "ART_SIFRA")
                    wms_item.ART_NAZIV = DRATATO.mod_Global.GetStringValue(dt.Rows(I), "ART_NAZIV")
                    wms_item.ART_MJERA = DRATATO.mod_Global.GetStringValue(dt.Rows(I), "ART_MJERA")
                    wms_item.COUNT = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_COUNT")
                    wms_item.NC_NO_ZT = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED")
                    wms_item.NC_NO_ZT_IZNOS = wms_item.NC_NO_ZT * wms_item.COUNT
                    wms_item.NC = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED_TOTAL")
                    wms_item.NC_IZNOS = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_STAVKA_TOTAL")
                    wms_item.VPC = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED_PRODAJNI")
                    wms_item.RABAT = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_DISCOUNT")
                    ' The discount is folded into the line amount and then RABAT is zeroed, so the
                    ' item is stored with a discount of 0. For example, VPC 10, COUNT 3 and RABAT
                    ' 20 give 10 * 3 * 0.8 = 24.00.
                    wms_item.VPC_IZNOS = Math.Round(wms_item.VPC * wms_item.COUNT * (1.0 - (wms_item.RABAT / 100)), 2)
                    wms_item.RABAT = 0
                    wms_item.MPC = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED_PRODAJNI_MPC")
                    ' PN is stored as a line total: the unit value multiplied by the count.
                    wms_item.PN = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PN") * wms_item.COUNT
                    wms_item.TAX_PERCENT = DRATATO.mod_Global.GetValue(dt.Rows(I), "TAX_VALUE")
                    ' Rows with a zero count are not written, although they were still built.
                    If wms_item.COUNT <> 0 Then
                        DAL.PRODUX_SWING_WMS_STAVKA_IU(wms_item)
                    End If
                Next
                ' Type 7 also writes a mirror document of kind "I91", with the warehouses back in
                ' their original order. Its UUIDs come from reversing the 32 hex digits of the
                ' originals, so the mirror ids are always derivable from the source ids.
                If doc_type = 7 Then
                    wms_hraed.PREDMET_NALOGA = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "PREDMET_NALOGA")
                    wms_hraed.SkladisteSifra = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA")
                    wms_hraed.SkladisteSifra2 = DRATATO.mod_Global.GetStringValue(dt.Rows(0), "SKL_SIFRA_2")
                    wms_hraed.SDZ_UUID = System.Guid.Parse(StrReverse(wms_hraed.SDZ_UUID.ToString("N")))
                    wms_hraed.VrstaDokumenta = "I91"
                    'kreiraj zaglavlje! ORGINAL
                    wms_id = DAL.PRODUX_SWING_WMS_IU(wms_hraed)
                    ' Repeats the item mapping of the first loop, but uses reversed SDS_UUIDs and
                    ' the id of the mirror header. Any change to one loop must be made in the
                    ' other as well.
                    For I = 0 To dt.Rows.Count - 1 Step 1
                        Dim wms_item As New cls_SWING_WMS_STAVKA
                        wms_item.DOC_TYPE_ID = doc_type
                        wms_item.SDS_UUID = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_UUID")
                        wms_item.SDS_UUID = System.Guid.Parse(StrReverse(wms_item.SDS_UUID.ToString("N")))
                        wms_item.dok_wms_id = wms_id
                        wms_item.ART_SIFRA = DRATATO.mod_Global.GetStringValue(dt.Rows(I), "ART_SIFRA")
                        wms_item.ART_NAZIV = DRATATO.mod_Global.GetStringValue(dt.Rows(I), "ART_NAZIV")
                        wms_item.ART_MJERA = DRATATO.mod_Global.GetStringValue(dt.Rows(I), "ART_MJERA")
                        wms_item.COUNT = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_COUNT")
                        wms_item.NC_NO_ZT = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED")
                        wms_item.NC_NO_ZT_IZNOS = wms_item.NC_NO_ZT * wms_item.COUNT
                        wms_item.NC = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED_TOTAL")
                        wms_item.NC_IZNOS = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_STAVKA_TOTAL")
                        wms_item.VPC = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED_PRODAJNI")
                        wms_item.RABAT = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_DISCOUNT")
                        wms_item.VPC_IZNOS = Math.Round(wms_item.VPC * wms_item.COUNT * (1.0 - (wms_item.RABAT / 100)), 2)
                        wms_item.RABAT = 0
                        wms_item.MPC = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PRICE_JED_PRODAJNI_MPC")
                        wms_item.PN = DRATATO.mod_Global.GetValue(dt.Rows(I), "SDS_PN") * wms_item.COUNT
                        wms_item.TAX_PERCENT = DRATATO.mod_Global.GetValue(dt.Rows(I), "TAX_VALUE")
                        If wms_item.COUNT <> 0 Then
                            DAL.PRODUX_SWING_WMS_STAVKA_IU(wms_item)
                        End If
                    Next
                End If
                Cursor.Current = Cursors.Default
                ' The document is flagged only after every insert has succeeded, because an
                ' exception before this point skips the call.
                SetDocumentSkladisniAsExported(iSDZ_ID)

            Else
                ' When loading fails, the dialog's error text becomes the result.
                res = FRM.m_bw_ErrMess
            End If
            FRM.Dispose()

        Catch ex As Exception
            res = ex.Message
        End Try
        Return res
    End Function
    ''' <summary>
    ''' Marks a stock document as exported. Any error is swallowed, so the caller never learns
    ''' whether the flag was set.
    ''' </summary>
    Public Sub SetDocumentSkladisniAsExported(ByVal iID As Integer)
        Try

            Dim DALC = New DAL_DB_SKL_DOC(DRATATO.mod_Global.G_ConString)
            Call DALC.RM_SKL_DOK_ZAGLAVLJE_SET_EXPORTED(iID)
            DALC.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the discount, price list and payment delay for a company through ByRef arguments. A
    ''' company id of 0 or less clears the price list and the discount but leaves iCOMPANY_ODGODA
    ''' unchanged. An exception leaves the outputs as far as they were assigned.
    ''' </summary>
    Public Sub SetCompany_AutoRabat_PosebniCjenik(ByRef dtCjenik As DataTable, ByRef dRABAT As Double,
                                                   iCompanyId As Integer, Optional ByRef iCOMPANY_ODGODA As Integer = 0)
        Try
            If iCompanyId > 0 Then
                Dim KompanijaItem As New DRATATO.BASE_Company(iCompanyId, "")
                ' The head company's discount is used only when a head company exists and
                ' FIN_AUTO_RABAT is on. In every other case the company's own discount applies,
                ' even when the setting is off.
                If (KompanijaItem.HEAD_COMPANY_ID > 0) And (DRATATO.mod_Global.G_Postavke_DB.FIN_AUTO_RABAT = True) Then
                    dRABAT = KompanijaItem.HeadCompany_RABAT
                Else
                    dRABAT = KompanijaItem.COMP_RABAT
                End If

                ' The payment delay follows the head company whenever one exists, whatever the
                ' settings say.
                If (KompanijaItem.HEAD_COMPANY_ID > 0) Then
                    iCOMPANY_ODGODA = KompanijaItem.HeadCompany_ODGODA_PLACANJA
                Else
                    iCOMPANY_ODGODA = KompanijaItem.ODGODA_PLACANJA
                End If

                If (KompanijaItem.HEAD_COMPANY_ID > 0 And DRATATO.mod_Global.G_Postavke_DB.FIN_HAVE_CJENICI = True) Then
                    dtCjenik = GetCompanyCjenik(KompanijaItem.HEAD_COMPANY_ID)
                Else
                    ' GetCompanyCjenik returns Nothing when FIN_HAVE_CJENICI is off, so this
                    ' branch gives no list in that case.
                    dtCjenik = GetCompanyCjenik(iCompanyId)
                End If
                If DRATATO.mod_Global.G_Postavke_DB.FIN_AUTO_RABAT_INFO Then
                    Dim SMSG As String = ""
                    If (DRATATO.mod_Global.G_Postavke_DB.FIN_AUTO_RABAT = True) And (dRABAT <> 0) Then
                        SMSG = "Za firmu je uklučen automatski rabat od " & dRABAT.ToString() & " %"
                    End If

                    If DRATATO.mod_Global.G_Postavke_DB.FIN_HAVE_CJENICI = True Then
                        If dtCjenik IsNot Nothing Then
                            If dtCjenik.Rows.Count <> 0 Then
                                SMSG = SMSG & vbNewLine & "Za firmu se kreiran specijalni cjenik od  " & dtCjenik.Rows.Count.ToString() & " artikala"
                            End If
                        End If

                    End If
                    ' Trim drops the leading line break that remains when only the price-list line
                    ' was added.
                    SMSG = SMSG.Trim
                    If SMSG <> "" Then
                        MessageBox.Show(SMSG, DRATATO.mod_Language.SetControlStatic("Info", "BASE_INFO", False), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                dtCjenik = Nothing
                dRABAT = 0

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads a company's special price list. It returns Nothing when price lists are disabled, when
    ''' the id is 0 or less, when loading fails (after showing the error), or when an exception
    ''' occurs.
    ''' </summary>
    Public Function GetCompanyCjenik(ByVal iCOMPANY_ID As Integer) As DataTable


        Try
            If DRATATO.mod_Global.G_Postavke_DB.FIN_HAVE_CJENICI = True And iCOMPANY_ID > 0 Then

                Dim filter As New DRATATO.BASE_FILTER
                filter.CompanyID = iCOMPANY_ID
                Dim FRM As New frm_BASE_DB_Get
                FRM.SetAction(DATA_ACTION.ACTION_FIN_CJENIK_COMPANY_GET, filter)
                FRM.ShowDialog()
                If FRM.isOK Then
                    Dim dtRes As DataTable = FRM.ResObj
                    ' The dialog is disposed before the early return, because that return skips
                    ' the later Dispose call.
                    FRM.Dispose()
                    Return dtRes
                Else
                    MessageBox.Show(FRM.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                FRM.Dispose()
            End If

        Catch ex As Exception

            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Scans the price list for an article's discount, price and type, and returns defaults when no
    ''' row matches. An exact article row wins and stops the scan. A group row only overwrites the
    ''' result and the scan continues, so the last matching group row before any article row is the
    ''' one kept. A group id of 0 turns off group matching. A list of Nothing throws, and the Catch
    ''' shows the message and returns the defaults.
    ''' </summary>
    Public Function GetCompanyArticalData(ByVal iART_ID As Integer, ByRef dtCjenik As DataTable, ByVal iART_GROUP_ID As Integer) As FIN_CjenikItem
        Dim res As New FIN_CjenikItem
        Try
            Dim I As Integer
            For I = 0 To dtCjenik.Rows.Count - 1 Step 1
                If DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_ART_ID") = iART_ID Then

                    res.DISCOUNT = DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_DISCOUNT")
                    res.PRICE = DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_PRICE")
                    res.TYPE_ID = DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_TYPE_ID")
                    Exit For
                Else
                    ' Example: the rows are [group 5, 10 %] and then [article 42, 15 %], and the
                    ' call asks for article 42 in group 5. The group row sets 10 first, then the
                    ' article row sets 15 and ends the scan.
                    If iART_GROUP_ID <> 0 Then
                        If DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_ART_GROUP_ID") = iART_GROUP_ID Then
                            res.DISCOUNT = DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_DISCOUNT")
                            res.PRICE = DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_PRICE")
                            res.TYPE_ID = DRATATO.mod_Global.GetValue(dtCjenik.Rows(I), "CJ_TYPE_ID")

                        End If
                    End If
                End If

            Next

        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return res
    End Function


End Module
