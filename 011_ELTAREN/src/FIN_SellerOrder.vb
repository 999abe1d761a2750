' Holds one seller order's header values, its article table and related lookup tables, which are
' loaded from and written to the database through DAL_DB_FINANCE. Refresh is the hub: the ID
' constructor, Insert, Update, UpdateStatus and UpdateLabel all end by reloading the order through
' SELLERORDER_GetByID, so the object mirrors what the database stored. SetRecept_BillData and
' Delete do not reload. Refresh, UpdateLabel and Delete look the order up by ID, so ID must be set
' before they run. Insert instead takes ID from the database. The other methods work from the
' loaded state to substitute bookmarks, build a per-order document folder, pick a mail recipient
' and a subject, and choose the sales document type.
Imports DRATATO

Public Class FIN_SellerOrder
   Private m_ID As Integer
   Private m_OFFER_ID As Integer
   Private m_OFFER_LABEL As String
   Private m_NAME As String
   Private m_DESCRIPTION As String
   Private m_COMPANY_ID As Integer
   Private m_COMPANY_NAME As String
   ''' <summary>
   ''' Guid.Empty counts as "no contact" in GetMail, which then skips straight to the company
   ''' e-mail.
   ''' </summary>
   Private m_CONTACT_ID As Guid
   Private m_CONTACT_NAME As String
   Private m_DATE_CREATED As Date
   Private m_DATE_DOCUMENT As Date
   Private m_DATE_PLANED_FINISH As Date
   Private m_DATE_FINISHED As Date
   Private m_IsActive As Boolean
   Private m_PRICE As Double
   Private m_PDV As Double
   Public SO_MPI As Double
   Private m_PRICE_TOTAL As Double
   Private m_AVANS As Double
   ''' <summary>
   ''' Filled from the second result table by Refresh. IsMarzaType scans its rows for the
   ''' TAX_IS_PP_MARZA flag.
   ''' </summary>
   Private m_dtArticals As DataTable
   ''' <summary>
   ''' Refresh sets this to the first result table, the same table whose first row supplies all the
   ''' scalar header fields.
   ''' </summary>
   Public dtZaglavlje As DataTable
   Public dtImput As DataTable
   ''' <summary>
   ''' Refresh sets this to the fourth result table of SELLERORDER_GetByID.
   ''' </summary>
   Public dtSN_SOA As DataTable
   Private m_AVANS_ID As Integer
   Private m_AVANS_BROJ As String
   Private m_SO_ID As Integer
   Private m_SO_LABELA As String
   Private m_BILL_ID As Integer
   Private m_BILL_BROJ As String
   Private m_USR_ID_CREATED As Integer
   Private m_USER_CREATED As String

   Private m_USR_ID_RESPONSABLE As Integer
   Private m_USER_RESPONSABLE As String
   Private m_STATUS_ID As Integer
   Private m_STATUS As String

   Private m_PERIODICNI As Boolean

   ''' <summary>
   ''' Loaded from SO_SEND_MAIL_ADDRESS by Refresh. GetMail does not consult it and derives its
   ''' address from the contact or the company instead.
   ''' </summary>
   Public SEND_MAIL_ADDRESS As String

   Public Property IS_PERIODICNI() As Boolean
      Get
         Return m_PERIODICNI
      End Get
      Set(ByVal value As Boolean)
         m_PERIODICNI = value
      End Set
   End Property


   Public Property STATUS() As String

      Get
         Return m_STATUS
      End Get
      Set(value As String)
         m_STATUS = value
      End Set
   End Property

   Public Property STATUS_ID() As Integer

      Get
         Return m_STATUS_ID
      End Get
      Set(value As Integer)
         m_STATUS_ID = value
      End Set
   End Property

   Public Property USER_RESPONSABLE() As String
      Get
         Return m_USER_RESPONSABLE
      End Get
      Set(value As String)
         m_USER_RESPONSABLE = value
      End Set
   End Property

   Public Property USR_ID_RESPONSABLE() As Integer
      Get
         Return m_USR_ID_RESPONSABLE
      End Get
      Set(value As Integer)
         m_USR_ID_RESPONSABLE = value
      End Set
   End Property

   Public Property USER_CREATED() As String
      Get
         Return m_USER_CREATED
      End Get
      Set(value As String)
         m_USER_CREATED = value
      End Set
   End Property

   Public Property USR_ID_CREATED() As Integer
      Get
         Return m_USR_ID_CREATED
      End Get
      Set(value As Integer)
         m_USR_ID_CREATED = value
      End Set
   End Property

   Public Property SO_LABELA() As String
      Get
         Return m_SO_LABELA
      End Get
      Set(value As String)
         m_SO_LABELA = value
      End Set
   End Property

   Public Property SO_ID() As Integer
      Get
         Return m_SO_ID
      End Get
      Set(value As Integer)
         m_SO_ID = value
      End Set
   End Property

   Public Property AVANS_BROJ() As String
      Get
         Return m_AVANS_BROJ
      End Get
      Set(value As String)
         m_AVANS_BROJ = value
      End Set
   End Property

   Public Property AVANS_ID() As Integer
      Get
         Return m_AVANS_ID
      End Get
      Set(value As Integer)
         m_AVANS_ID = value
      End Set
   End Property

   Public Property BILL_BROJ() As String
      Get
         Return m_BILL_BROJ
      End Get
      Set(value As String)
         m_BILL_BROJ = value
      End Set
   End Property

   Public Property BILL_ID() As Integer
      Get
         Return m_BILL_ID
      End Get
      Set(value As Integer)
         m_BILL_ID = value
      End Set
   End Property

   Public Property OFFER_LABEL() As String
      Get
         Return m_OFFER_LABEL
      End Get
      Set(value As String)
         m_OFFER_LABEL = value
      End Set
   End Property

   Public Property COMPANY_NAME() As String
      Get
         Return m_COMPANY_NAME
      End Get
      Set(value As String)
         m_COMPANY_NAME = value
      End Set
   End Property

   Public Property COMPANY_ID() As Integer
      Get
         Return m_COMPANY_ID
      End Get
      Set(value As Integer)
         m_COMPANY_ID = value
      End Set
   End Property

   Public Property CONTACT_NAME() As String
      Get
         Return m_CONTACT_NAME
      End Get
      Set(value As String)
         m_CONTACT_NAME = value
      End Set
   End Property

   Public Property CONTACT_ID() As Guid
      Get
         Return m_CONTACT_ID
      End Get
      Set(value As Guid)
         m_CONTACT_ID = value
      End Set
   End Property

   Public Property PRICE() As Double
      Get
         Return m_PRICE
      End Get
      Set(value As Double)
         m_PRICE = value
      End Set
   End Property

   Public Property AVANS() As Double
      Get
         Return m_AVANS
      End Get
      Set(value As Double)
         m_AVANS = value
      End Set
   End Property

   Public Property PDV() As Double
      Get
         Return m_PDV
      End Get
      Set(value As Double)
         m_PDV = value
      End Set
   End Property

   Public Property PRICE_TOTAL() As Double
      Get
         Return m_PRICE_TOTAL
      End Get
      Set(value As Double)
         m_PRICE_TOTAL = value
      End Set
   End Property

   Public Property IsActive() As Boolean
      Get
         Return m_IsActive
      End Get
      Set(value As Boolean)
         m_IsActive = value
      End Set
   End Property

   Property dtArticals() As DataTable
      Get
         Return m_dtArticals
      End Get
      Set(value As DataTable)
         m_dtArticals = value
      End Set
   End Property

   'Brojčane oznake
   Property ID() As Integer
      Get
         Return m_ID
      End Get
      Set(value As Integer)
         m_ID = value
      End Set
   End Property

   Property OFFER_ID() As Integer
      Get
         Return m_OFFER_ID
      End Get
      Set(value As Integer)
         m_OFFER_ID = value
      End Set
   End Property

   'OPIS
   Property NAME() As String
      Get
         Return m_NAME
      End Get
      Set(value As String)
         m_NAME = value
      End Set
   End Property

   Property DESCRIPTION() As String
      Get
         Return m_DESCRIPTION
      End Get
      Set(value As String)
         m_DESCRIPTION = value
      End Set
   End Property

   Property DATE_CREATED() As Date
      Get
         Return m_DATE_CREATED
      End Get
      Set(ByVal value As Date)
         m_DATE_CREATED = value
      End Set
   End Property

   Property DATE_DOCUMENT() As Date
      Get
         Return m_DATE_DOCUMENT
      End Get
      Set(ByVal value As Date)
         m_DATE_DOCUMENT = value
      End Set
   End Property

   Property DATE_PLANED_FINISH() As Date
      Get
         Return m_DATE_PLANED_FINISH
      End Get
      Set(ByVal value As Date)
         m_DATE_PLANED_FINISH = value
      End Set
   End Property

   Property DATE_FINISHED() As Date
      Get
         Return m_DATE_FINISHED
      End Get
      Set(ByVal value As Date)
         m_DATE_FINISHED = value

      End Set
   End Property

   Public NUM_PRINT As Integer

   Public WO_ID As Integer
   Public WO_LABEL As String

   ''' <summary>
   ''' These public fields are all overwritten by Refresh from the first row of the header table, so
   ''' values set on them before a reload are replaced by the stored ones.
   ''' </summary>
   Public SO_IS_NARUDZBA_DOBAVLJACA As Boolean
   Public SN_ID As Integer
   Public SO_PARTNER_NARUDZBA_BR As String
   Public SN_LABEL As String
   Public MV_TYPE_ID As Integer
   Public IS_FINAL_STATUS As Boolean

   Public RECEPT_ID As Integer
   Public RECEPT_LABEL As String

   Public IS_VALUTA As Boolean
   Public VALUTA_ID As Integer
   Public VALUTA_NAZIV As String
   Public VALUTA_TECAJ As Double
   Public PROFITNI_CENTAR_ID As Integer
   Public PROFITNI_CENTAR_NAZIV As String
   Public SO_FISK2_PROCES As String

   ''' <summary>
   ''' Refresh sets this to the third result table.
   ''' </summary>
   Public dtDocumentCounts As DataTable

   ''' <summary>
   ''' Punjenje knjiziških oznaka
   ''' </summary>
   Public Function FillBookmarks(ByVal inStr As String) As String
      ' Starts from the input, so a string that matches no token comes back unchanged.
      Dim sOutStr As String = inStr

      Try
         ' The ElseIf chain means only the first matching token in this order is substituted. For
         ' example, "SO_LABEL_dd" gets its label replaced, but "dd" is left in place.
         If (inStr.Contains("SO_NAME")) Then
               sOutStr = sOutStr.Replace("SO_NAME", NAME)
         ElseIf (inStr.Contains("SO_LABEL")) Then
               sOutStr = sOutStr.Replace("SO_LABEL", m_SO_LABELA)

         ElseIf (inStr.Contains("dd")) Then
               ' The date and time parts are not zero-padded. On the 5th of the month, "Doc_dd"
               ' becomes "Doc_5", not "Doc_05".
               sOutStr = sOutStr.Replace("dd", Now.Day.ToString)
         ElseIf (inStr.Contains("MM")) Then
               sOutStr = sOutStr.Replace("MM", Now.Month.ToString)
         ElseIf (inStr.Contains("yyyy")) Then
               sOutStr = sOutStr.Replace("yyyy", Now.Year.ToString)
         ElseIf (inStr.Contains("HH")) Then
               sOutStr = sOutStr.Replace("HH", Now.Hour.ToString)
         ElseIf (inStr.Contains("mm")) Then
               sOutStr = sOutStr.Replace("mm", Now.Minute.ToString)
         End If

      Catch ex As Exception
         ' Errors are shown to the user rather than thrown, and the text replaced so far is still
         ' returned below.
         MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

      End Try


      Return sOutStr

   End Function


   ''' <summary>
   ''' If not exist create folder for document - for SO
   ''' Return path to folder
   ''' </summary>
   Public Function GetDocumentPath() As String
      ' Stays empty when no document root is configured, which is how callers see that no folder
      ' is available.
      Dim sRet As String = ""

      Try
         ' The root path is trimmed on every use, so surrounding spaces in the setting never reach
         ' the file system.
         If G_Postavke_DB.FIN_SO_DOC_PATH.Trim() <> "" Then
               sRet = G_Postavke_DB.FIN_SO_DOC_PATH.Trim()

               'Create folder if not exist
               If DirectoryExists(G_Postavke_DB.FIN_SO_DOC_PATH.Trim()) = False Then
                  ' An iCodeID of -1 from CreateDirectory marks failure. An empty string is
                  ' returned instead of a path that does not exist.
                  If CreateDirectory(sRet).iCodeID = -1 Then
                     Return ""
                  End If
               End If

               ' Adds a separator only when one is missing. Both "D:\Docs" and "D:\Docs\" with ID
               ' 42 give "D:\Docs\42".
               If G_Postavke_DB.FIN_SO_DOC_PATH.Trim().EndsWith("\") = False Then
                  sRet += "\"
               End If

               ' The per-order subfolder is named by the numeric ID. An unsaved order with ID 0
               ' therefore maps to a folder named "0".
               sRet += ID.ToString()

               'Create folder named by ID
               Dim Ret_val As ResultStruct

               If DirectoryExists(sRet) = False Then
                  Ret_val = CreateDirectory(sRet)
                  ' Here an empty string is returned, as when the root folder cannot be created.
                  If Ret_val.iCodeID = -1 Then
                     Return ""
                  End If
               End If


               ' Returns without a trailing separator, so callers must add one before appending a
               ' file name.
               Return sRet
            End If


      Catch ex As Exception
         ' After an exception the message is shown and sRet is returned as built so far, which may
         ' be the root path without the ID subfolder.
         MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

      End Try


      Return sRet
   End Function


   ''' <summary>
   ''' Refresh selected seller order from database
   ''' </summary>
   Public Sub Refresh()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try
         ' The dataset is read by position: table 0 is the header, then articles, document counts
         ' and table 3. Its order must match what SELLERORDER_GetByID returns.
         Dim MyDataSet As DataSet = DAL_DB.SELLERORDER_GetByID(ID)

         ' A missing row means the order no longer exists, and this is reported by the exception
         ' below instead of leaving stale values.
         If MyDataSet.Tables(0).Rows.Count > 0 Then
               'Brojčane oznake
               ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_ID")
               m_SO_LABELA = GetValue(MyDataSet.Tables(0).Rows(0), "SO_LABEL")
               m_NAME = GetValue(MyDataSet.Tables(0).Rows(0), "SO_NAME")
               m_DESCRIPTION = GetValue(MyDataSet.Tables(0).Rows(0), "SO_DESCRIPTION")
               m_COMPANY_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_COMPANY_ID")
               m_CONTACT_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_CONTACT_ID")
               m_DATE_CREATED = GetValue(MyDataSet.Tables(0).Rows(0), "SO_DATE_CREATED")
               m_DATE_DOCUMENT = GetValue(MyDataSet.Tables(0).Rows(0), "SO_DATE_DOCUMENT")
               m_DATE_PLANED_FINISH = GetValue(MyDataSet.Tables(0).Rows(0), "SO_DATE_PLANED_FINISH")
               m_PRICE = GetValue(MyDataSet.Tables(0).Rows(0), "SO_PRICE")
               m_PDV = GetValue(MyDataSet.Tables(0).Rows(0), "SO_PDV")
               m_AVANS = GetValue(MyDataSet.Tables(0).Rows(0), "SO_AVANS")

               m_OFFER_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_OFF_ID")
               m_OFFER_LABEL = GetValue(MyDataSet.Tables(0).Rows(0), "OFF_LABEL")

               m_COMPANY_NAME = GetValue(MyDataSet.Tables(0).Rows(0), "COMPANY_NAME")
               m_CONTACT_NAME = GetValue(MyDataSet.Tables(0).Rows(0), "CONTACT_NAME")

               m_USR_ID_CREATED = GetValue(MyDataSet.Tables(0).Rows(0), "SO_USR_ID_CREATED")
               m_USER_CREATED = GetValue(MyDataSet.Tables(0).Rows(0), "USER_CREATED")
               m_USR_ID_RESPONSABLE = GetValue(MyDataSet.Tables(0).Rows(0), "SO_USR_ID_RESPONSABLE")
               m_USER_RESPONSABLE = GetValue(MyDataSet.Tables(0).Rows(0), "USER_RESPONSABLE")

               m_STATUS = GetValue(MyDataSet.Tables(0).Rows(0), "SOS_NAZIV")
               m_STATUS_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_SOS_ID")

               m_PERIODICNI = GetValue(MyDataSet.Tables(0).Rows(0), "SO_IS_PERIODICAL")
               SEND_MAIL_ADDRESS = GetValue(MyDataSet.Tables(0).Rows(0), "SO_SEND_MAIL_ADDRESS")

               NUM_PRINT = GetValue(MyDataSet.Tables(0).Rows(0), "SO_NUM_PRINT")

               WO_ID = GetValue(MyDataSet.Tables(0).Rows(0), "WO_ID")
               WO_LABEL = GetValue(MyDataSet.Tables(0).Rows(0), "WO_LABEL")
               SO_IS_NARUDZBA_DOBAVLJACA = GetValue(MyDataSet.Tables(0).Rows(0), "SO_IS_NARUDZBA_DOBAVLJACA")
               SN_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_SN_ID")
               SN_LABEL = GetValue(MyDataSet.Tables(0).Rows(0), "SN_LABEL")
               ' The string columns here are read with GetStringValue, while most other fields use
               ' GetValue.
               SO_PARTNER_NARUDZBA_BR = GetStringValue(MyDataSet.Tables(0).Rows(0), "SO_PARTNER_NARUDZBA_BR")
               MV_TYPE_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_TYPE_ID")
               IS_FINAL_STATUS = GetValue(MyDataSet.Tables(0).Rows(0), "SOS_IS_FINAL")
               RECEPT_ID = GetValue(MyDataSet.Tables(0).Rows(0), "RCPT_ID")
               RECEPT_LABEL = GetValue(MyDataSet.Tables(0).Rows(0), "RCPT_LABEL")

               IS_VALUTA = GetValue(MyDataSet.Tables(0).Rows(0), "SO_IS_VALUTA")
               VALUTA_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_VALUTA_ID")
               VALUTA_TECAJ = GetValue(MyDataSet.Tables(0).Rows(0), "SO_VALUTA_TECAJ")
               VALUTA_NAZIV = GetStringValue(MyDataSet.Tables(0).Rows(0), "VAL_NAZIV")
               PROFITNI_CENTAR_ID = GetValue(MyDataSet.Tables(0).Rows(0), "SO_PROFITNI_CENTAR_ID")
               PROFITNI_CENTAR_NAZIV = GetStringValue(MyDataSet.Tables(0).Rows(0), "PROFITNI_CENTAR_NAZIV")

               SO_FISK2_PROCES = GetStringValue(MyDataSet.Tables(0).Rows(0), "SO_FISK2_PROCES")




               ' The header table itself is kept as well, so callers can reach columns that are
               ' not mapped to fields.
               dtZaglavlje = MyDataSet.Tables(0)
               dtArticals = MyDataSet.Tables(1)
               dtDocumentCounts = MyDataSet.Tables(2)

               dtSN_SOA = MyDataSet.Tables(3)

            Else

               ' The message says the order has been deleted from the database. Because it is
               ' thrown, the ID constructor fails for an ID with no row.
               Throw New Exception("Izbrisan iz baze!!")

            End If

      Catch ex As Exception
         ' The rethrown exception keeps the message and the original inner exception, but not the
         ' original exception object or its stack trace.
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub

   ''' <summary>
   ''' Loads the order immediately. Any database failure, or a missing row, surfaces as an exception
   ''' from the constructor.
   ''' </summary>
   Public Sub New(ByVal iID As Integer)

      ID = iID
      Refresh()

   End Sub

   ''' <summary>
   ''' Leaves every field at its default with ID 0. It is meant for a new order that Insert will
   ''' save.
   ''' </summary>
   Public Sub New()
   End Sub

   Public Function GetMail() As String
      Dim sRet As String = ""

      Try
         ' The contact's primary e-mail wins, then its alternative. Only when both are empty does
         ' the search fall through to the company.
         If Not CONTACT_ID = Nothing Then
               Dim cont As New BASE_Contact(CONTACT_ID)
               If cont.Email <> "" Then
                  Return cont.Email
               ElseIf cont.EmailAlternative <> "" Then
                  Return cont.EmailAlternative
               End If

         End If

         ' A COMPANY_ID of 0 means no company, so this lookup is skipped.
         If Not COMPANY_ID = 0 Then
               Dim comp As New BASE_Company(COMPANY_ID, "")
               If comp.EMAIL <> "" Then
                  Return comp.EMAIL
               End If

         End If

      Catch ex As Exception

      End Try

      ' Returns an empty string when no address is found or when any lookup throws, because the
      ' catch swallows the error.
      Return sRet
   End Function

   ''' <summary>
   ''' Returns True as soon as any article row has the TAX_IS_PP_MARZA flag set. Any exception
   ''' during the scan, including a null article table, yields False.
   ''' </summary>
   Public Function IsMarzaType() As Boolean
      Dim sRet As Boolean = False

      Try
         Dim IDX As Integer
         For IDX = 0 To m_dtArticals.Rows.Count

               If GetValue(m_dtArticals.Rows(IDX), "TAX_IS_PP_MARZA") Then
                  Return True
               End If
         Next

      Catch ex As Exception

      End Try
      Return sRet
   End Function

   Public Function CheckType() As Integer
      ''tip: 1=prodaja 2=maloprodaja
      Try
         ' The article tax flag takes priority over the company and licence checks. One flagged
         ' article forces MALOPRODAJA.
         If IsMarzaType() Then
               Return DRATATO.FIN_TEMP_NALOG_TYPE.MALOPRODAJA
         Else
            ' With a company, PRODAJA is the default. MALOPRODAJA is chosen only when
            ' FIN_NO_VP_IN_MP is set and the Prodaja licence is not registered.
            If COMPANY_ID > 0 Then 'ako su naručili na veliko
                  If G_Postavke_DB.FIN_NO_VP_IN_MP And Not G_LicenceStruct.IS_Prodaja_Registered Then 'ako drzimo bez VP i ako ne placaju prodajni licencu placaju malprodajnu
                     Return DRATATO.FIN_TEMP_NALOG_TYPE.MALOPRODAJA
                  Else
                     Return DRATATO.FIN_TEMP_NALOG_TYPE.PRODAJA
                  End If
            Else
                  ' Without a company, the registered licence decides. For example, COMPANY_ID 0
                  ' with Maloprodaja registered gives MALOPRODAJA, and without that licence gives
                  ' PRODAJA.
                  If G_LicenceStruct.IS_Maloprodaja_Registered Then
                     Return DRATATO.FIN_TEMP_NALOG_TYPE.MALOPRODAJA
                  Else
                     Return DRATATO.FIN_TEMP_NALOG_TYPE.PRODAJA
                  End If
            End If
         End If
      Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
         ' A return of 0 matches neither type and signals that the choice failed after the error
         ' was shown.
         Return 0
      End Try


   End Function

   Public Function Get_EMAIL_Message() As String
      ' Returns the global default message text unchanged. No order fields are substituted into
      ' it.
      Dim msg As String = var_FIN_DEFAULT_MAIL_MESSAGE

      Return msg

   End Function


   Public Function Get_EMAIL_SUBJECT(Optional ByVal IS_UPIT As Boolean = False) As String
      Dim SUBJ As String

      ' Only supplier orders use the IS_UPIT choice between the two prefixes. Customer orders
      ' always get var_FIN_SO_NK, whatever IS_UPIT is.
      If SO_IS_NARUDZBA_DOBAVLJACA = True Then
         If IS_UPIT = True Then
               SUBJ = var_FIN_SO_UPIT & " " & m_SO_LABELA
         Else
               SUBJ = var_FIN_SO_ND & " " & m_SO_LABELA
         End If
      Else
         ' The subject is a prefix, one space, then the label, for example prefix plus " SO-12".
         ' An empty label leaves a trailing space.
         SUBJ = var_FIN_SO_NK & " " & m_SO_LABELA
      End If

      Return SUBJ
   End Function

   Public Sub GetCONTRACTTasks()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try


      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub

   ''' <summary>
   ''' Insert new record to database
   ''' </summary>
   Public Sub Insert()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try
         ' The new ID comes from the insert call and must be assigned before Refresh, which loads
         ' the order by ID.
         ID = DAL_DB.SELLERORDER_Insert(Me)

         ' Reloads values the database fills in, such as the label, status names and joined names.
         Refresh()

      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub

   ''' <summary>
   ''' Update selected record to database
   ''' </summary>
   Public Sub Update()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try
         ' The whole object is passed, so every field the data layer reads must be set before this
         ' call. Refresh then replaces the in-memory values with the stored ones.
         DAL_DB.SELLERORDER_Update(Me)
         Refresh()

      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub


   ''' <summary>
   ''' Update only Status.
   ''' </summary>
   Public Sub UpdateStatus()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try
         ' Passes the whole object, although the data layer method is named for the status only.
         ' The reload afterwards picks up the status name and final flag for the new status ID.
         DAL_DB.SELLERORDER_UpdateStatus(Me)
         Refresh()

      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub


   ''' <summary>
   ''' Update receptura and Bill series
   ''' </summary>
   Public Sub SetRecept_BillData()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try
         ' Unlike the other update methods, this does not call Refresh, so the in-memory values
         ' are not reloaded from the database.
         DAL_DB.SELLERORDER_SetRecept_BillData(Me)

      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub

   ''' <summary>
   ''' Update Label for selected sellerOrder
   ''' </summary>
   Public Sub UpdateLabel()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try
         ' Only the ID and label are sent, and the label is then read back by Refresh.
         DAL_DB.SELLERORDER_UpdateLabel(ID, SO_LABELA)
         Refresh()

      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub

   ''' <summary>
   ''' Delete selected record from database
   ''' </summary>
   Public Sub Delete()
      Dim DAL_DB As New DAL_DB_FINANCE(G_ConString)

      Try
         ' A negative return is a refusal code, not an exception. The object keeps its fields and
         ' ID after both a refusal and a successful delete.
         Dim iRetVal As Integer = DAL_DB.SELLERORDER_Delete(ID)
         ' The message for -1 says that only the most recent seller order may be deleted. The
         ' message for -2 says the order is linked to bills. Any other return value shows nothing.
         If iRetVal = -1 Then
               MessageBox.Show(GetErrorMessage("Dozvoljeno je brisanje samo zadnjeg prodajnog naloga!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
         ElseIf iRetVal = -2 Then
               MessageBox.Show(GetErrorMessage("Nije dozvoljeno brisanje prodajnog naloga jer povezan s računima!"), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
         End If

      Catch ex As Exception
         Throw New Exception(ex.Message, ex.InnerException)

      End Try
   End Sub
End Class
