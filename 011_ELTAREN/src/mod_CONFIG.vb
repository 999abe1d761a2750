' Loads each settings object from a serialized file in the application folder into a module-level
' global. When the file cannot be read, or the read yields Nothing, it builds a fresh default
' object instead, using the matching Init_Config_Default_* builder. The fiscal loader also builds
' the global business-premises, payment-device and warehouse objects for the MP and VP sides from
' IDs in its settings, then records opening deposits. The certificate loader reads the password
' from varConfig_CERTIFIKAT, so Init_Config_CERTIFIKAT must run before Init_Config_GetCertificate.
Imports System.IO.Ports
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports DRATATO.mod_Licenca
Imports DRATATO.mod_Global
Imports DRATATO.mod_Language
Imports DRATATO.mod_Functions

Public Module mod_CONFIG
	Sub Init_Config_Maloprodaja()
		Try
			' Any exception from the read is swallowed, so the assignment is skipped and the
			' global keeps whatever value it already had; a missing or corrupt file is not
			' reported to the user.
			varConfig_MALOPRODAJA = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Maloprodaja)
		Catch ex As Exception

		End Try
		' This check catches both a failed read on first load and a read that returned Nothing; in
		' either case the global gets the default object.
		If varConfig_MALOPRODAJA Is Nothing Then
			varConfig_MALOPRODAJA = Init_Config_Default_Maloprodaja()
		End If
	End Sub

	''' <summary>
	''' Same load-or-default pattern, applied to the settings that hold the certificate password.
	''' </summary>
	Sub Init_Config_CERTIFIKAT()
		Try
			varConfig_CERTIFIKAT = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_CertifikatSettings)
		Catch ex As Exception

		End Try
		If varConfig_CERTIFIKAT Is Nothing Then
			varConfig_CERTIFIKAT = Init_Config_Default_CERTIFIKAT()
		End If
	End Sub
	''' <summary>
	''' Same load-or-default pattern, applied to the receipt layout settings.
	''' </summary>
	Sub Init_Config_IZGLED_RACUNA()
		Try
			varConfig_IZGLED_RACUNA = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_IzgledRacuna)
		Catch ex As Exception

		End Try
		If varConfig_IZGLED_RACUNA Is Nothing Then
			varConfig_IZGLED_RACUNA = Init_Config_Default_IZGLED_RACUNA()
		End If
	End Sub

	''' <summary>
	''' An outer Try wraps the whole body, so a failure while building the globals or inserting
	''' deposits shows an error box and skips every step after the failing one.
	''' </summary>
	Sub Init_Config_Fiskalizacija()
		Try
			Try
				varConfig_FISKALIZACIJA = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
			Catch ex As Exception

			End Try
			If varConfig_FISKALIZACIJA Is Nothing Then
				varConfig_FISKALIZACIJA = Init_Config_Default_FISKALIZACIJA()
			End If

			' Each MP and VP object is built from an ID taken from the settings; the deposit steps
			' below read these globals, so they must be assigned first.
			G_POSLOVNI_PROSTOR_MP = New FIS_PoslovniProstor(varConfig_FISKALIZACIJA.ID_PoslovnogProstora_MP)
			G_NAPLATNI_UREDJAJ_MP = New FIS_NaplatniUredjaj(varConfig_FISKALIZACIJA.ID_NaplIDatnog_Uredaja_MP)
			G_MP_SKLADISTE = New RM_Skladiste(varConfig_FISKALIZACIJA.SKLADISTE_MP_ID)

			G_POSLOVNI_PROSTOR_VP = New FIS_PoslovniProstor(varConfig_FISKALIZACIJA.ID_PoslovnogProstora_VP)
			G_NAPLATNI_UREDJAJ_VP = New FIS_NaplatniUredjaj(varConfig_FISKALIZACIJA.ID_NaplIDatnog_Uredaja_VP)
			G_VP_SKLADISTE = New RM_Skladiste(varConfig_FISKALIZACIJA.SKLADISTE_VP_ID)

			' The payment type name and its PTF code are looked up from the stored ID on every
			' load, rather than trusting the values saved in the file.
			varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA = GetPaymentTypeNameByID(varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID)
			varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_PTF = GetPaymentType_PTF_OZNAKA_ByID(varConfig_FISKALIZACIJA.MP_NACIN_PLACANJA_ID)

			'AUTO POLOG
			If varConfig_FISKALIZACIJA.AUTO_POLOG_IZNOS > 0 And G_NAPLATNI_UREDJAJ_MP.ID > 0 Then
				' A one-time amount is moved onto the MP device and saved, then zeroed in the
				' settings and the file rewritten, so it is not applied again on the next start.
				' For example, amount 100 with device ID 5 sets NU_AUTO_POLOG to 100 and saves the
				' settings with 0. Errors here are swallowed, so the rest still runs.
				Try
					G_NAPLATNI_UREDJAJ_MP.NU_AUTO_POLOG = varConfig_FISKALIZACIJA.AUTO_POLOG_IZNOS
					G_NAPLATNI_UREDJAJ_MP.Update()
					varConfig_FISKALIZACIJA.AUTO_POLOG_IZNOS = 0
					modFile_SaveObject_Serialized(varConfig_FISKALIZACIJA, G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Fiskalizacija)
				Catch ex As Exception
				End Try
			End If


			' On every load, a positive auto deposit on a device with a positive ID inserts a
			' deposit row dated now with IS_UPLATA True; in the example above that is 100 for
			' device 5.
			If G_NAPLATNI_UREDJAJ_MP.NU_AUTO_POLOG > 0 And G_NAPLATNI_UREDJAJ_MP.ID > 0 Then
				Dim ins As New MP_Polog
				ins.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_MP.ID
				ins.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_MP.ID
				ins.IZNOS = G_NAPLATNI_UREDJAJ_MP.NU_AUTO_POLOG
				ins.DATUM = Now
				ins.IS_UPLATA = True
				ins.Insert()
			End If
			' The VP side repeats the same step with the VP premises and device, and also writes
			' an MP_Polog record.
			If G_NAPLATNI_UREDJAJ_VP.NU_AUTO_POLOG > 0 And G_NAPLATNI_UREDJAJ_VP.ID > 0 Then
				Dim ins As New MP_Polog
				ins.POSLOVNI_PROSTOR_ID = G_POSLOVNI_PROSTOR_VP.ID
				ins.NAPLATNI_UREDJAJ_ID = G_NAPLATNI_UREDJAJ_VP.ID
				ins.IZNOS = G_NAPLATNI_UREDJAJ_VP.NU_AUTO_POLOG
				ins.DATUM = Now
				ins.IS_UPLATA = True
				ins.Insert()
			End If

		Catch ex As Exception
			' The dialog title comes from SetControlStatic, using the key BASE_ERROR.
			MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	Sub Init_Config_SMS()

		Try
			varConfig_SMS = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_sms)
		Catch ex As Exception

		End Try
		If varConfig_SMS Is Nothing Then
			varConfig_SMS = Init_Config_Default_SMS()
		End If
	End Sub

	Sub Init_Config_BARCODE_SCANNER()

		Try
			varConfig_BARCODE_SCANNER = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_barcode_scanner)
		Catch ex As Exception

		End Try
		If varConfig_BARCODE_SCANNER Is Nothing Then
			varConfig_BARCODE_SCANNER = Init_Config_Default_BARCODE_SCANNER()
		End If
	End Sub
	Sub Init_Config_KARTICA_KONOBAR()

		Try
			varConfig_KARTICA_KONOBAR = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_kartica_konobar)
		Catch ex As Exception

		End Try
		If varConfig_KARTICA_KONOBAR Is Nothing Then
			varConfig_KARTICA_KONOBAR = Init_Config_Default_KARTICA_KONOBAR()
		End If
	End Sub
	Sub Init_Config_DISPLAY_KUPAC()

		Try
			varConfig_DISPLAY_KUPAC = modFile_GetObject_Deserialized(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_display_kupac)
		Catch ex As Exception

		End Try
		If varConfig_DISPLAY_KUPAC Is Nothing Then
			varConfig_DISPLAY_KUPAC = Init_Config_Default_DISPLAY_KUPAC()
		End If
	End Sub


	''' <summary>
	''' The default certificate settings fill in only the password.
	''' </summary>
	Function Init_Config_Default_CERTIFIKAT() As cls_settings_certifikat
		Dim config_certifikat As New cls_settings_certifikat
		config_certifikat.v_Password = "1234"
		Return config_certifikat
	End Function
	''' <summary>
	''' Retail defaults are just a new instance, holding whatever initial values the class itself
	''' gives.
	''' </summary>
	Function Init_Config_Default_Maloprodaja() As cls_settings_maloprodaja
		Dim C_cache As New cls_settings_maloprodaja

		Return C_cache
	End Function
	''' <summary>
	''' Layout defaults choose which header, footer and image parts print, set the footer texts, and
	''' set the logo and barcode image sizes.
	''' </summary>
	Function Init_Config_Default_IZGLED_RACUNA() As cls_settings_izgled_racuna
		Dim C_cache As New cls_settings_izgled_racuna
		C_cache.var_CONFIG_Printer_BillHeaderCentered = True

		C_cache.var_CONFIG_Printer_BillHeader_Show_KaficType = True
		C_cache.var_CONFIG_Printer_BillHeader_Show_ImeKafica = True
		C_cache.var_CONFIG_Printer_BillHeader_Show_KaficAddressPlace = False
		C_cache.var_CONFIG_Printer_BillHeader_Show_CompanyName = True
		C_cache.var_CONFIG_Printer_BillHeader_Show_CompanyAddressPlace = True
		C_cache.var_CONFIG_Printer_BillHeader_Show_Company_MB = False
		C_cache.var_CONFIG_Printer_BillHeader_Show_Company_OIB = True
		C_cache.var_CONFIG_Printer_BillHeader_Show_CompanyVlasnik = True
		C_cache.var_CONFIG_Printer_Bill_Show_Table = False
		C_cache.var_CONFIG_Printer_Bill_Show_Konobar = True
		C_cache.var_CONFIG_Printer_Show_KasaName = False
		C_cache.var_CONFIG_Printer_Show_NacinPlacanja = True
		C_cache.var_CONFIG_Printer_Show_Narucitelj = False
		C_cache.var_CONFIG_Printer_Show_Sat = True
		C_cache.var_CONFIG_Printer_Show_REKAP_POREZA = False
		C_cache.var_CONFIG_Printer_Show_EURO = False
		' Bill_Show_R is numeric, unlike the Boolean flags around it.
		C_cache.var_CONFIG_Printer_Bill_Show_R = 1

		C_cache.var_CONFIG_Printer_PrintArticleListInTwoLines = False
		C_cache.var_CONFIG_Printer_BottomStrings_centered = True
		C_cache.var_CONFIG_Printer_StatString_PDV_Included = "PDV JE UKLJUČEN U CIJENU"
		C_cache.var_CONFIG_Printer_StatString_END_MESSAGE_1 = "HVALA NA POVJERENJU"
		C_cache.var_CONFIG_Printer_StatString_END_MESSAGE_2 = ""
		C_cache.var_CONFIG_Printer_OpenLadica = False

		C_cache.var_CONFIG_Printer_DoublePrintBill = False

		C_cache.var_CONFIG_Printer_Show_Image_LOGO = False
		C_cache.var_CONFIG_Printer_Image_LOGO_Width = 130
		C_cache.var_CONFIG_Printer_Image_LOGO_Height = 70
		C_cache.var_CONFIG_Printer_Show_Image_BARCODE = True
		C_cache.var_CONFIG_Printer_Image_BARCODE_Width = 110
		C_cache.var_CONFIG_Printer_Image_BARCODE_Height = 15

		Return C_cache
	End Function
	''' <summary>
	''' Only the service host is set; every other fiscal field keeps its class default, so with no
	''' file the MP/VP globals above are built from those defaults.
	''' </summary>
	Function Init_Config_Default_FISKALIZACIJA() As cls_settings_fiskalizacija
		Dim C_cache As New cls_settings_fiskalizacija
		C_cache.v_HostName = "https://cis.porezna-uprava.hr:8449/FiskalizacijaService"
		Return C_cache
	End Function
	Sub Init_Config_GetCertificate()
		Try
			' The certificate file is opened with the password from varConfig_CERTIFIKAT, which
			' must already be loaded.
			Dim x509 As New X509Certificate2(G_ApplicationPath & "\" & str_CONFIG_FILE_NAME_Certifikat, varConfig_CERTIFIKAT.v_Password)
			Dim modulus As String = ""
			' ToXmlString(False) exports only the public key parameters as XML, and the Modulus
			' element is then read from that XML.
			Dim pubKey As String = x509.PrivateKey.ToXmlString(False)

			Dim doc As New XmlDocument
			doc.LoadXml(pubKey)
			Dim modul As XmlNodeList = doc.GetElementsByTagName("Modulus")
			' If there is no Modulus element, modulus stays an empty string and the certificate is
			' still stored.
			If modul.Count <> 0 Then
				modulus = modul(0).InnerText
			End If

			G_CERTIFIKAT = New cls_fis_certifikat(x509, modulus)

		Catch ex As Exception
			' Any failure, such as a missing file, a wrong password or no private key, still
			' assigns G_CERTIFIKAT, with Nothing values and the message, so callers can check
			' v_ERROR_Msg rather than finding a Nothing global.
			G_CERTIFIKAT = New cls_fis_certifikat(Nothing, Nothing)
			G_CERTIFIKAT.v_ERROR_Msg = ex.Message
		End Try

	End Sub

	''' <summary>
	''' SMS defaults turn the feature off, leave the phone numbers empty, use COM port 1 at 9600,
	''' and turn the financial reports on.
	''' </summary>
	Function Init_Config_Default_SMS() As cls_settings_sms
		Dim C_cache As New cls_settings_sms
		C_cache.Use_SMS_feature = False
		C_cache.Mob_NR_1 = ""
		C_cache.Mob_NR_2 = ""
		C_cache.Mob_NR_3 = ""
		C_cache.ComPort_Nr = 1
		C_cache.ComPort_Speed = 9600

		C_cache.Use_FinIzvj = True
		C_cache.Use_FinIzvj_PoKonobarima = True

		Return C_cache
	End Function
	''' <summary>
	''' Scanner defaults turn the scanner and its sound off, with a minimum code length of 1 and a
	''' timeout value of 3.
	''' </summary>
	Function Init_Config_Default_BARCODE_SCANNER() As cls_settings_barcode_skener
		Dim C_cache As New cls_settings_barcode_skener
		C_cache.BarCode_IsUsed = False
		C_cache.BarCode_MinCodeLength = 1
		C_cache.BarCode_ReadCodeTimeout_MiliSec = 3
		C_cache.BarCode_SoundSignal = False

		Return C_cache
	End Function
	''' <summary>
	''' The waiter card defaults set only the sound signal off.
	''' </summary>
	Function Init_Config_Default_KARTICA_KONOBAR() As cls_settings_kartica_konobar
		Dim C_cache As New cls_settings_kartica_konobar
		C_cache.Kartica_SoundSignal = False

		Return C_cache
	End Function
	Function Init_Config_Default_DISPLAY_KUPAC() As cls_settings_display_kupac
		Dim C_cache As New cls_settings_display_kupac
		C_cache.Display_IsUsed = False
		C_cache.Display_DeviceTypeName = ""
		C_cache.COM_Port = 4
		C_cache.COM_Speed = 9600

		C_cache.Display_NrOfChars_Line1_Left = 14
		C_cache.Display_NrOfChars_Line1_Right = 6
		C_cache.Display_NrOfChars_Line2_Left = 9
		C_cache.Display_NrOfChars_Line2_Right = 11
		C_cache.Display_CorrectCroatianLetters = True
		C_cache.Display_ShowCursor = False
		' The control sequences are stored as expression text, not as the characters themselves.
		C_cache.CONTROL_Cursor_Home = "Chr(27) + Chr(91 )+ Chr(72)"	' Cursor Home
		C_cache.CONTROL_Text_Clear = "Chr(12)"	' Text Clear
		C_cache.CONTROL_Cursor_OFF = "Chr(31) + Chr(67) + Chr(0)"	' Cursor OFF
		C_cache.CONTROL_Cursor_ON = "Chr(31) + Chr(67) + Chr(1)"		' Cursor ON
		C_cache.CONTROL_Blink_ON = "Chr(31) + Chr(69) + Chr(6)"		' Char "Blink ON"
		C_cache.CONTROL_Blink_OFF = "Chr(31) + Chr(69) + Chr(0)"		' Char "Blink OFF"

		Return C_cache
	End Function

End Module
