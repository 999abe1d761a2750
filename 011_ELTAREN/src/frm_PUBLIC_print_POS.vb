' A print-progress form that shows a status message and an optional amount, then, as soon as it
' loads, sends one job to the main POS printer and closes itself. The job is chosen by a numeric
' print index and carried in a loosely typed payload. Callers must set both through
' SetPrintOptions or a StartPrint helper before the form is shown, because the Load handler prints
' at once. The form cannot be closed until the print attempt has finished, whether or not it
' succeeded. Errors go to the error file and never to the user.
Imports DRATATO

Public Class frm_PUBLIC_print_POS


    'Konobar tisak ----> blok ili računa
    'Brza prodaja-----> blok ili račun
    '_Public_print_: servis, dnevna sesija, 


    Public Thread_STARTPRINT_AND_EXIT As Threading.Thread
    Public Thread_PrintWait As Integer = 1000

    ''' <summary>
    ''' Selects the branch in START_PRINT_AND_EXIT. With the default of 0 no case matches, so
    ''' nothing prints, but the form still closes with OK.
    ''' </summary>
    Public Var_PrintIndex As Integer
    ''' <summary>
    ''' Gate checked in FormClosing. It stays False until the print attempt ends, so any earlier
    ''' close request is cancelled.
    ''' </summary>
    Public FormCloseOK As Boolean = False
    ''' <summary>
    ''' Payload for the selected index. It must match the type that branch expects, otherwise the
    ''' assignment conversion throws and the error is logged under code 743002.
    ''' </summary>
    Public PObj As Object

    '*      1 - KONOBAR_TISAK_RAČUNA
    '*      2 - SETTINGS - printer - TEST MOD
    '*      3 - DNEVNO FINANCIJSKO IZVJEŠĆE
    '3.1.    1 - ispis iz forme dnevnog blagajničkog izvješća - PO FISKALNIM UREĐAJIMA (interno Z_IZVJEŠĆE)
    '3.2.    2 - ispis iz forme dnevnog blagajničkog izvješća - PO NAČINIMA PLAĆANJA (isključivo ispis POS pisač)
    '3.3.    3 - ispis iz forme dnevnog blagajničkog izvješća - OPĆENITI - NEBITNO*
    '*******************************************************************************************************************

    Private tobj_TestPrintInfo As cls_settings_printer_info



    ''' <summary>
    ''' Shows in_message in the status label. Price uses -1 as a "no amount" marker that hides the
    ''' price label. Otherwise the price is formatted with grouping and two decimals in the current
    ''' culture, so 1234.5 shows as 1,234.50 under en-US.
    ''' </summary>
    Public Sub New(ByVal in_message As String, Optional ByVal Price As Double = -1)

        ' Any error here is logged, and the form is still created.
        Try

            InitializeComponent()
            lbl_stat1.Text = in_message

            ' Loads the shared main-printer configuration only if it is not loaded yet.
            ' START_PRINT_AND_EXIT builds its printer object from this configuration.
            If IsNothing(varConfig_InfoObjPrintMain) = True Then
                Init_Config_POS_printer_MAIN()
            End If

            If Price <> -1 Then
                lbl_price.Text = Price.ToString("####,##0.00")
            Else
                lbl_price.Text = ""
                lbl_price.Visible = False
            End If

        Catch ex As Exception

            ErrorFileWrite(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Printing starts right here in Load, so the index and payload must already be set. Any
    ''' exception that escapes is silently ignored.
    ''' </summary>
    Private Sub frm_Print_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            SetAllStaticStrings()
            START_PRINT_AND_EXIT()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Cancels every close, including one from the user, until START_PRINT_AND_EXIT sets
    ''' FormCloseOK.
    ''' </summary>
    Private Sub frm_PUBLIC_print_POS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.FormCloseOK = False Then
            e.Cancel = True
        End If
    End Sub

    Public Sub SetAllStaticStrings()

        Me.Text = "Ispis na POS pisač"

    End Sub

    Public Sub START_PRINT_AND_EXIT()
        Try

            ' A new printer object is built for each print from the shared configuration.
            Dim lcls_POS_printer As New cls_prt_pos_printer(varConfig_InfoObjPrintMain)


            ' Each index maps to one print routine and one payload type. Case 2 reads
            ' tobj_TestPrintInfo, and every other case reads PObj.
            Select Case Me.Var_PrintIndex

                Case 2
                    '2 - TEST_PRINT

                    lcls_POS_printer.PRINT___T_E_S_T(Me.tobj_TestPrintInfo)

                Case 1
                    '*****************************************************************************************************
                    '1 - KONOBAR_TISAK_RAČUNA

                    Dim loc_BILL As FIN_Bill
                    loc_BILL = Me.PObj

                    '01 - tisak isplate a'conto SO - sellerOrder_D
                    '02 - tisak predujma - SO blok
                    '03 - racun(blok) prodaje artikala

                    lcls_POS_printer.PRINT_KONOBAR_TISAK_RACUNA_NO_DELAY(loc_BILL)


                Case 3
                    '*****************************************************************************************************
                    '3 - DNEVNO FINANCIJSKO IZVJEŠĆE

                    Dim loc_REPORT As FIN_REPORT
                    loc_REPORT = Me.PObj

                    lcls_POS_printer.PRINT_DNEVNI_BLAGAJ_IZVJESTAJ_NO_DELAY(loc_REPORT)

                Case 4


                    '04 - Računi-ovi jednog listing-a
                    Dim loc_REPORT As FIN_REPORT
                    loc_REPORT = Me.PObj

                    lcls_POS_printer.PRINT_RACUNI_LISTA_OSNOVNO(loc_REPORT)

                Case 5

                    '05 - Rekapitulacija artikala
                    Dim loc_REPORT As FIN_REPORT
                    loc_REPORT = Me.PObj

                    lcls_POS_printer.PRINT_REKAPITULACIJA_ARTIKLI(loc_REPORT)


                Case 6

                    '06 - Rekapitulacija NAB grupa artikala
                    Dim loc_REPORT As FIN_REPORT
                    loc_REPORT = Me.PObj


                    lcls_POS_printer.PRINT_REKAPITULACIJA_ARTIKLI_PO_GRUPAMA(loc_REPORT)


                Case 7

                    '07 - Rekapitulacija po danima
                    Dim loc_REPORT As FIN_REPORT
                    loc_REPORT = Me.PObj

                    lcls_POS_printer.PRINT_PRODAJA_PO_DANIMA(loc_REPORT)


                Case 8
                    '08 - Računi, popusti
                    Dim loc_REPORT As FIN_REPORT
                    loc_REPORT = Me.PObj

                    lcls_POS_printer.PRINT_RACUNI_POPUSTI(loc_REPORT)

                Case 9

                    '09 - OTPREMNICE (jedna ili više)
                    Dim loc_REPORT As FIN_REPORT
                    loc_REPORT = Me.PObj

                    lcls_POS_printer.PRINT_OTPREMNICA(loc_REPORT)


                Case 10
                    '10 - Ispis PONUDE
                    Dim loc_REPORT As FIN_REPORT

                    loc_REPORT = Me.PObj

                    lcls_POS_printer.PRINT_PONUDA(loc_REPORT)


                Case 11

                    Dim loc_SellerOrder_D As FIN_SellerOrder
                    loc_SellerOrder_D = Me.PObj

                    lcls_POS_printer.PRINT_SO_NALOG(loc_SellerOrder_D)

                Case 13
                    Dim loc_FIN_Transaction As FIN_Transaction = DirectCast(Me.PObj, FIN_Transaction)

                    lcls_POS_printer.PRINT_TRANSACTION(loc_FIN_Transaction)

                Case 14

                    Dim loc_FIN_REPORT As FIN_REPORT = DirectCast(Me.PObj, FIN_REPORT)

                    lcls_POS_printer.PRINT_OTKUPNI_BLOK(loc_FIN_REPORT)

                Case 15
                    Dim loc_cls_MONRI_Transaction As cls_MONRI_Transaction = Me.PObj

                    lcls_POS_printer.PRINT_TRANSACTION_MONRI_SLIP(loc_cls_MONRI_Transaction)


                Case 16

                    Dim loc_SER_Nalog As SER_Nalog = Me.PObj

                    lcls_POS_printer.PRINT_SERVISNA_PRIMKA(loc_SER_Nalog)

                Case 17

                    Dim locBill As FIN_Bill = Me.PObj

                    Call lcls_POS_printer.PRINT_KUPON_BUS(locBill)

            End Select


            ' FormCloseOK must be set before DialogResult. Setting DialogResult closes a modal
            ' form, and that close would otherwise be cancelled.
            Me.FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            ' A failed print still ends with OK, so callers cannot tell success from failure by
            ' the dialog result. The 743002 prefix marks this entry in the log.
            ErrorFileWrite("743002" & vbNewLine & ex.ToString)
            Me.FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End Try


    End Sub


    ''' <summary>
    ''' Test print keeps its settings object in tobj_TestPrintInfo rather than PObj.
    ''' </summary>
    Public Sub StartPrint____T_E_S_T(ByVal InObj As cls_settings_printer_info)

        Me.Var_PrintIndex = 2
        Me.tobj_TestPrintInfo = InObj

    End Sub

    Public Sub StartPrint_KONOBAR_TISAK_RACUNA(ByVal InObj As FIN_Bill)

        Me.Var_PrintIndex = 1
        Me.PObj = InObj

    End Sub


    ''' <summary>
    ''' General setter for any index, with no check that the index and the payload match.
    ''' </summary>
    Public Sub SetPrintOptions(ByVal iPrint_index As Integer, ByVal oImput As Object)

        Me.Var_PrintIndex = iPrint_index
        Me.PObj = oImput

    End Sub



End Class
