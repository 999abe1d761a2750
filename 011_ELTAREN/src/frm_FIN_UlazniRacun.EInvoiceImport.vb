' Imports header data from a UBL e-invoice XML file into the bill form, and also handles the
' form's profit-centre, service-order and creation-info buttons. The import loads the file into
' m_e_bill_xml and writes the invoice number, dates and payment reference straight into form
' controls. It then resolves the supplier to a company record by its EndpointID, creating one when
' none matches, and stores the result in m_Bill and lblCompany. Each picker handler opens a modal
' list. It copies CHOSED_ID and CHOSED_NAME into m_Bill and a label only when the dialog returns
' OK with an active row. A small wrapper class turns a RectangleF into an integer Rectangle.
Imports DRATATO

Partial Public Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

    Private Sub btnAutoImport_Click(sender As Object, e As EventArgs) Handles btnAutoImport.Click
        Dim chooser As frm_BASE_ChoseFORM
        Dim dlgOpen As OpenFileDialog
        Dim filePath As String, strResult As String, value As String
        Dim dtCompany As DataTable
        Dim nsManager As Xml.XmlNamespaceManager
        Dim nodeList As Xml.XmlNodeList
        Dim dateValue As DateTime
        Dim nsInvoice As Xml.XmlNamespaceManager
        Dim idNode As Xml.XmlNode
        Dim node As Object
        Dim dal As DAL_DB_BASE_MODUL
        Dim companyName As String, street As String, city As String, address As String, postalCode As String, oib As String
        Try
            ' The permission check runs before the mode check, so a user without
            ' USR_CAN_ADMINISTRATE_BILLS sees the message in every mode, while m_mode 2 makes the
            ' button do nothing.
            If Not mod_Global.G_Korisnik_Logged.USR_CAN_ADMINISTRATE_BILLS Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbCrLf & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If m_mode = 2 Then Exit Sub
            chooser = New frm_BASE_ChoseFORM(True)
            chooser.ADD_OPTION(1, "Uvoz eRačuna -xml (EN 16931 UBL Invoice 1.3.2)", 0)
            ' Option 2 is offered only when m_mode is 1 and the bill has a nonzero SKL_DOC_ID, so
            ' the chooser shows either two or three options.
            If m_mode = 1 And m_Bill.SKL_DOC_ID <> 0 Then chooser.ADD_OPTION(2, "Ponovno učitavanje stavki ulaznog računa iz primke", 0)
            chooser.ADD_OPTION(3, "Odustani", 0)
            If chooser.ShowDialog() = DialogResult.OK Then
                If chooser.OptionChosed = 1 Then
                    dlgOpen = New OpenFileDialog()
                    dlgOpen.Filter = "xml File(*.xml)|*.xml"
                    dlgOpen.FilterIndex = 1
                    dlgOpen.RestoreDirectory = True
                    If dlgOpen.ShowDialog() = DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                    strResult = ""
                    filePath = dlgOpen.FileName
                    ' The parsed document replaces any previous one held in m_e_bill_xml; if
                    ' loading fails, the outer handler reports it before any control has changed.
                    m_e_bill_xml = New Xml.XmlDocument()
                    m_e_bill_xml.Load(filePath)
                    nsManager = New Xml.XmlNamespaceManager(m_e_bill_xml.NameTable)
                    nsManager.AddNamespace("cac", "urn:oasis:names:specification:ubl:Schema:xsd:CommonAggregateComponents-2")
                    Try
                        nsInvoice = New Xml.XmlNamespaceManager(m_e_bill_xml.NameTable)
                        nsInvoice.AddNamespace("inv", "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2")
                        nsInvoice.AddNamespace("cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                        ' The ID is first looked up with a namespace-aware XPath at the document
                        ' root. When that finds nothing, the code falls back to the first element
                        ' literally named cbc:ID, because GetElementsByTagName matches the
                        ' qualified name including its prefix.
                        idNode = m_e_bill_xml.SelectSingleNode("/inv:Invoice/cbc:ID", nsInvoice)
                        If idNode IsNot Nothing Then
                            txtPartnerNumber.Text = idNode.InnerText
                        Else
                            value = m_e_bill_xml.GetElementsByTagName("cbc:ID")(0).InnerText
                            txtPartnerNumber.Text = value
                        End If
                        value = m_e_bill_xml.GetElementsByTagName("cbc:IssueDate")(0).InnerText
                        ' Dates are split on hyphens and read as year, month and day. Only a value
                        ' with exactly three parts updates dateValue; otherwise the picker
                        ' receives whatever dateValue already held.
                        If value.Split("-"c).Count() = 3 Then dateValue = New DateTime(CInt(value.Split("-"c)(0)), CInt(value.Split("-"c)(1)), CInt(value.Split("-"c)(2)))
                        dtDateDocument.Value = dateValue
                        ' The issue date fills both the document and delivery pickers, and the due
                        ' date fills dtDateValuta.
                        dtDateDelivered.Value = dateValue
                        value = m_e_bill_xml.GetElementsByTagName("cbc:DueDate")(0).InnerText
                        If value.Split("-"c).Count() = 3 Then dateValue = New DateTime(CInt(value.Split("-"c)(0)), CInt(value.Split("-"c)(1)), CInt(value.Split("-"c)(2)))
                        dtDateValuta.Value = dateValue
                        nodeList = m_e_bill_xml.GetElementsByTagName("cac:AccountingSupplierParty")
                        ' node is declared as Object, so the DOM calls below are bound at run
                        ' time. Each supplier party is handled in turn, and a later one overwrites
                        ' the company set by an earlier one.
                        For Each node In nodeList
                            value = node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cbc:EndpointID")(0).innerText
                            If value <> "" Then
                                dal = New DAL_DB_BASE_MODUL(mod_Global.G_ConString)
                                ' The EndpointID value is used as the lookup key. An empty
                                ' EndpointID skips that supplier entirely, leaving m_Bill's
                                ' company as it was.
                                dtCompany = dal.COMPANY_GetByOIB(value)
                                If dtCompany.Rows.Count > 0 Then
                                    m_Bill.COMPANY_ID = CInt(mod_Global.GetValue(dtCompany.Rows(0), "COMPANY_ID"))
                                    m_Bill.COMPANY_NAME = CStr(mod_Global.GetValue(dtCompany.Rows(0), "CompanyName"))
                                    lblCompany.Text = m_Bill.COMPANY_NAME
                                Else
                                    oib = value
                                    ' PartyName/Name is preferred. RegistrationName under
                                    ' PartyLegalEntity is read only when the party has no
                                    ' PartyName element.
                                    If node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PartyName").count > 0 Then
                                        value = node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PartyName")(0).GetElementsByTagName("cbc:Name")(0).innerText
                                        companyName = value
                                    ElseIf node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PartyLegalEntity")(0).GetElementsByTagName("cbc:RegistrationName").count > 0 Then
                                        value = node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PartyLegalEntity")(0).GetElementsByTagName("cbc:RegistrationName")(0).innerText
                                        companyName = value
                                    End If
                                    value = node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PostalAddress")(0).GetElementsByTagName("cbc:StreetName")(0).innerText
                                    street = value
                                    value = node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PostalAddress")(0).GetElementsByTagName("cbc:CityName")(0).innerText
                                    city = value
                                    value = node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PostalAddress")(0).GetElementsByTagName("cbc:StreetName")(0).innerText
                                    address = value
                                    value = node.GetElementsByTagName("cac:Party")(0).GetElementsByTagName("cac:PostalAddress")(0).GetElementsByTagName("cbc:PostalZone")(0).innerText
                                    postalCode = value
                                    ' The first returned row supplies the company ID and name,
                                    ' whether an existing company was found or a new one inserted.
                                    ' StreetName is passed as both the street and address
                                    ' arguments.
                                    dtCompany = dal.BASE_COMPANY_GetOrInsert_BY_OIB_EXTERNAL_PRODUX(companyName, street, address, city, oib, postalCode)
                                    m_Bill.COMPANY_ID = CInt(mod_Global.GetValue(dtCompany.Rows(0), "COMPANY_ID"))
                                    m_Bill.COMPANY_NAME = mod_Global.GetStringValue(dtCompany.Rows(0), "CompanyName")
                                    lblCompany.Text = m_Bill.COMPANY_NAME
                                End If
                            End If
                        Next
                        nodeList = m_e_bill_xml.GetElementsByTagName("cac:PaymentMeans")
                        ' Every PaymentMeans with a non-empty PaymentID overwrites
                        ' txtPOZIV_NA_BROJ, so the last one wins. Empty ones leave the field
                        ' unchanged.
                        For Each paymentNode As Object In nodeList
                            value = paymentNode.GetElementsByTagName("cbc:PaymentID")(0).innerText
                            If value <> "" Then txtPOZIV_NA_BROJ.Text = value
                        Next
                    Catch ex As Exception
                        ' Errors raised while parsing are reported here, but controls and m_Bill
                        ' fields filled before the failure keep their new values.
                        Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                ElseIf chooser.OptionChosed = 2 Then
                    Dim i As Integer, uraId As Integer
                    ' Each grid row's URA_ID names a stored item that is deleted before
                    ' LoadStavkeFromPrimka rebuilds the items. The grid must therefore still hold
                    ' those IDs when this loop runs.
                    For i = 0 To grdStavke.Rows.Count - 1
                        uraId = CInt(mod_Global.GetValue(grdStavke.Rows(i), "URA_ID"))
                        Dim item As New FIN_UlazniRacunArticalItem(uraId)
                        item.Delete()
                    Next
                    LoadStavkeFromPrimka()
                ElseIf chooser.OptionChosed = 3 Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListProfitniCentri_Click(sender As Object, e As EventArgs) Handles btnListProfitniCentri.Click
        Try
            If Not mod_Global.G_Postavke_DB.FIN_HAVE_PROFITNI_CENTAR Then
                MessageBox.Show("Nedostupna opcija!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_ITEM_LIST(True, 12, False, 550, 1, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If frm.ShowDialog() = DialogResult.OK Then
                If frm.grdItems.ActiveRow IsNot Nothing Then
                    ' The ID and name are stored on m_Bill, and the name is also shown in
                    ' lblProfitniCentar. Cancelling, or confirming with no active row, keeps the
                    ' previous values.
                    m_Bill.PROFITNI_CENTAR_ID = frm.CHOSED_ID
                    lblProfitniCentar.Text = frm.CHOSED_NAME
                    m_Bill.PROFITNI_CENTAR = frm.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Try
            ' Creation info is shown in every mode except 3, and any exception here is dropped
            ' without a message.
            If Not m_mode = 3 Then
                Dim frm As New frm_BASE_CreationInfo(m_Bill.USER_CREATED, m_Bill.DATE_CREATED)
                frm.StartPosition = FormStartPosition.Manual
                ' Places the dialog so that its right edge and top edge meet at the cursor
                ' position.
                frm.Location = New Point(Cursor.Position.X - frm.Width, Cursor.Position.Y)
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSNList_Click(sender As Object, e As EventArgs) Handles btnSNList.Click
        Try
            If Not mod_Global.G_LicenceStruct.IS_Servis_Registered Then
                MessageBox.Show("Nelicencirani modul!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim oFilter As New BASE_FILTER()
            oFilter.KorisnikID = 0
            oFilter.Korisnik = ""
            oFilter.IS_PLACANJE = True
            oFilter.PLACANJE_INDEX = 1
            ' Because these conditions are joined with Or, a true SER_HAVE_OPERACIJE selects the
            ' AUTO list even when SER_NALOG_TYPE_INDEX is 0. The BASE list is reached only with
            ' index 0 and that setting false, and index 2 with that setting false opens nothing.
            If mod_Global.G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Or mod_Global.G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 3 Or mod_Global.G_Postavke_DB.SER_HAVE_OPERACIJE Then
                Dim frmAuto As New frm_SER_ServisniNalogList_Administration_AUTO(oFilter, True, 0, False)
                If frmAuto.ShowDialog() = DialogResult.OK Then
                    If frmAuto.grdItems.ActiveRow IsNot Nothing Then
                        ' Only the service-order ID is stored on m_Bill; its name goes only to
                        ' lblSN_Label.
                        m_Bill.SN_ID = frmAuto.CHOSED_ID
                        lblSN_Label.Text = frmAuto.CHOSED_NAME
                    End If
                End If
            ElseIf mod_Global.G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then
                Dim frmBase As New frm_SER_ServisniNalogList_Administration_BASE(oFilter, True, False)
                If frmBase.ShowDialog() = DialogResult.OK Then
                    If frmBase.grdItems.ActiveRow IsNot Nothing Then
                        m_Bill.SN_ID = frmBase.CHOSED_ID
                        lblSN_Label.Text = frmBase.CHOSED_NAME
                    End If
                End If
            ElseIf mod_Global.G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub OpenFileDialog_Main_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog_Main.FileOk
    End Sub

    Private Sub lblTitle_TextChanged(sender As Object, e As EventArgs) Handles lblTitle.TextChanged
        ' Font sizing is re-run every time the title text changes, with the label itself passed
        ' in.
        mod_GUI.SET_GUI_LABEL_FONT_SIZE(sender)
    End Sub

End Class

''' <summary>
''' Holds an integer Rectangle, built from a RectangleF, in the public DrawRec field.
''' </summary>
Public Class cls_my_rectangle
    Public DrawRec As Rectangle
    Public Sub New(ByVal inRectF As RectangleF)
        Me.DrawRec = New Rectangle
        ' Each Single is narrowed to Integer by implicit conversion, which rounds to the nearest
        ' integer with ties going to even, so 2.5 becomes 2 and 3.5 becomes 4.
        Me.DrawRec.X = inRectF.X
        Me.DrawRec.Y = inRectF.Y
        Me.DrawRec.Width = inRectF.Width
        Me.DrawRec.Height = inRectF.Height
    End Sub
End Class
