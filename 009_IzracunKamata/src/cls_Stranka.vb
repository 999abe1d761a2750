''' <summary>
''' Represents one client record: the parameterless constructor gives a blank record, the other
''' constructors fill the properties through SetRow, and GetStrankaDocumentPath finds or creates
''' that client's document folder. SetRow reads columns by name from a DataRow or a grid row through
''' the late-bound getters in mod_Global. The string constructor is the only member that sets m_oDB,
''' and it uses it to query the client by code. The document path depends on the ID or SIFRA_MAIN
''' that SetRow loaded and on the folder settings in mod_Global.G_Postavke_DB.
''' </summary>
Public Class cls_Stranka
    Private m_oDB As cls_DAL_DB

    Public Property ID As Integer
    Public Property SIFRA As String
    Public Property SIFRA_MAIN As String
    Public Property NAZIV As String
    Public Property NAZIV2 As String
    Public Property ADRESA As String
    Public Property ZIP As String
    Public Property MJESTO As String
    Public Property IS_FIRMA As Boolean
    Public Property BANK_ID As Integer
    Public Property ZIRO_RACUN As String
    Public Property MATICNI_BROJ As String
    Public Property POREZNI_BROJ As String
    Public Property OIB As String
    Public Property NAPOMENA As String
    Public Property BANK_NAME As String
    Public Property BANK_PREDBROJ As String
    Public Property EMAIL As String
    Public Property WEB As String
    Public Property TELEFON As String
    Public Property FAX As String
    Public Property IS_SINC As Boolean
    Public Property TipID As Integer
    Public Property Tip As String

    Public Property IS_VALID As Boolean
    Public Property ADRESA_REST As String
    Public Property SEND_BILL As Char
    Public Property BIRTHDAY As Date
    Public Property STATUS_ID As Integer
    Public Property STATUS As String
    Public Property KORISNIK_ODGOVORAN_ID As Integer
    Public Property KORISNIK_ODGOVORAN As String
    Public Property DATUM As Date
    Public Property KORISNIK_ID As Integer
    Public Property AKCIJA As String

    ''' <summary>
    ''' New records start as valid and not synced; the loading constructors don't call this one, so
    ''' they don't get these defaults.
    ''' </summary>
    Public Sub New()
        Me.IS_VALID = True
        Me.IS_SINC = False
    End Sub

    ''' <summary>
    ''' If no row matches the code, every property keeps its type default, including IS_VALID =
    ''' False and ID = 0.
    ''' </summary>
    Public Sub New(ByVal strSifra As String)
        Try
            Me.m_oDB = New cls_DAL_DB(mod_Global.G_ConString)

            Dim dt As DataTable = Me.m_oDB.STRANKA_GetBySifra(strSifra)
            If dt.Rows.Count > 0 Then
                Me.SetRow(dt.Rows(0))
            End If
        Catch ex As Exception
            ' The replacement exception keeps the original message and the original's inner
            ' exception, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Sub New(ByVal oRow As DataRow)
        ' The cast to Object sends the call to the late-bound SetRow, so a DataRow and a grid row
        ' are read the same way by column name.
        Me.SetRow(CType(oRow, Object))
    End Sub

    Public Sub New(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow)
        Me.SetRow(CType(oRow, Object))
    End Sub

    ''' <summary>
    ''' Every column named here must be readable from the row. If any read fails, the exception is
    ''' rethrown and properties already assigned keep their new values.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Object)
        Try
            Me.ID = mod_Global.GetValue(oRow, "STR_ID")
            Me.SIFRA = mod_Global.GetStringValue(oRow, "STR_SIFRA")
            Me.SIFRA_MAIN = mod_Global.GetStringValue(oRow, "STR_SIFRA_MAIN")
            Me.NAZIV = mod_Global.GetStringValue(oRow, "STR_NAZIV")
            Me.NAZIV2 = mod_Global.GetStringValue(oRow, "STR_NAZIV2")
            Me.ADRESA = mod_Global.GetStringValue(oRow, "STR_ADRESA")
            Me.ZIP = mod_Global.GetStringValue(oRow, "STR_ZIP")
            Me.MJESTO = mod_Global.GetStringValue(oRow, "STR_MJESTO")

            Me.BANK_ID = mod_Global.GetValue(oRow, "STR_BANK_ID")
            Me.ZIRO_RACUN = mod_Global.GetStringValue(oRow, "STR_ZIRO_RACUN")
            ' The string value is converted implicitly to the Char property.
            Me.SEND_BILL = mod_Global.GetStringValue(oRow, "STR_SEND_BILL")

            Me.MATICNI_BROJ = mod_Global.GetStringValue(oRow, "STR_MATICNI_BROJ")
            Me.POREZNI_BROJ = mod_Global.GetStringValue(oRow, "STR_POREZNI_BROJ")
            Me.OIB = mod_Global.GetStringValue(oRow, "STR_OIB")
            Me.NAPOMENA = mod_Global.GetStringValue(oRow, "STR_NAPOMENA")

            ' The bank, type and status names are read from columns without the STR_ prefix, so
            ' the row must carry those extra columns.
            Me.BANK_NAME = mod_Global.GetStringValue(oRow, "BANK_NAZIV")
            Me.BANK_PREDBROJ = mod_Global.GetStringValue(oRow, "BANK_PREDBROJ")
            Me.EMAIL = mod_Global.GetStringValue(oRow, "STR_EMAIL")
            Me.WEB = mod_Global.GetStringValue(oRow, "STR_WEB")
            Me.TELEFON = mod_Global.GetStringValue(oRow, "STR_TELEFON")
            Me.FAX = mod_Global.GetStringValue(oRow, "STR_FAX")

            Me.IS_FIRMA = mod_Global.GetValue(oRow, "STR_IS_FIRMA")
            Me.IS_SINC = mod_Global.GetValue(oRow, "STR_IS_SINC")
            Me.Tip = mod_Global.GetValue(oRow, "ST_NAZIV")
            Me.TipID = mod_Global.GetValue(oRow, "STR_ST_ID")
            Me.ADRESA_REST = mod_Global.GetValue(oRow, "STR_ADRESA_REST")
            Me.BIRTHDAY = mod_Global.GetValue(oRow, "STR_BIRTHDAY")
            Me.STATUS = mod_Global.GetValue(oRow, "SS_NAZIV")
            Me.STATUS_ID = mod_Global.GetValue(oRow, "STR_SS_ID")
            ' Validity comes from the status column SS_IS_OK and replaces any earlier value.
            Me.IS_VALID = mod_Global.GetValue(oRow, "SS_IS_OK")
            Me.KORISNIK_ODGOVORAN = mod_Global.GetValue(oRow, "KORISNIK_ODGOVORAN")
            Me.KORISNIK_ODGOVORAN_ID = mod_Global.GetValue(oRow, "STR_KOR_ODG_ID")
            Me.AKCIJA = mod_Global.GetValue(oRow, "STR_ACTIVITY")

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' Builds root\key\, where the key is SIFRA_MAIN or ID. For example, root "D:\Docs" with ID 42
    ''' gives "D:\Docs\42\". The function returns "" when the root setting is blank, when the root
    ''' folder is missing, or when folder creation fails.
    ''' </summary>
    Public Function GetStrankaDocumentPath() As String
        Dim sPath As String = ""

        Try
            If mod_Global.G_Postavke_DB.STAZA_STRANKE.Trim <> "" Then
                sPath = mod_Global.G_Postavke_DB.STAZA_STRANKE

                ' The root folder must already exist; only the client's subfolder is ever created.
                If mod_Global.DirectoryExists(mod_Global.G_Postavke_DB.STAZA_STRANKE) = False Then
                    Return ""
                End If

                ' Adds the separator so that the key is not joined onto the root's last folder
                ' name.
                If mod_Global.G_Postavke_DB.STAZA_STRANKE.EndsWith("\") = False Then sPath = sPath & "\"

                ' HAVE_MAIN_SIFRA decides whether clients are filed by their main code or by their
                ' numeric ID.
                If mod_Global.G_Postavke_DB.HAVE_MAIN_SIFRA Then
                    sPath = sPath & Me.SIFRA_MAIN.ToString & "\"
                Else
                    sPath = sPath & Me.ID.ToString & "\"
                End If

                If mod_Global.DirectoryExists(sPath) = False Then
                    Dim oRes As mod_Global.ResultStruct = mod_Global.CreateDirectory(sPath)
                    ' An iCodeID of -1 from CreateDirectory means the folder could not be made, so
                    ' no path is returned.
                    If oRes.iCodeID = -1 Then
                        Return ""
                    End If
                End If

                If mod_Global.DirectoryExists(sPath) = False Then
                    Dim oRes As mod_Global.ResultStruct = mod_Global.CreateDirectory(sPath)
                    If oRes.iCodeID = -1 Then
                        Return ""
                    End If
                End If

                Return sPath
            End If

        Catch ex As Exception
            ' Errors are shown to the user rather than rethrown, and the function then returns
            ' an empty path.
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sPath = ""
        End Try

        ' This return is reached with "" when the root setting is blank or after an error has been
        ' shown to the user.
        Return sPath
    End Function

End Class
