' Builds and styles the module-launcher panels on the main form and decides when that form may
' close. SetFisplayForm reads the local start-form setting. For index values 0 to 6 it shows one
' module panel, hides the others and calls the matching Set_MOD_* routine, which styles that
' panel's buttons with SET_GUI_MAIN_BUTTON. For the active-modules view, Set_MOD_ACTIVE_Buttons
' rebuilds the buttons from licence flags and database and local settings, numbering them in
' creation order and handing each to SET_BUTTON_LOCATION_SIZE, which lays them out in columns of
' four. The closing handler cancels every close unless var_IsFormCLOSE_OK was set beforehand.
Imports DRATATO

Partial Class frm_Main_NEW
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Rebuilds the active-modules panel. It first removes the UltraButtons left from an earlier
    ''' call, then adds one button for each enabled module in a fixed order, counting slots 1, 2,
    ''' 3... in i. A module whose condition is off takes no slot, so the buttons after it move up
    ''' one place.
    ''' </summary>
    Sub Set_MOD_ACTIVE_Buttons()

        Try
            Me.pan_MOD_ACTIVE_MODULES.BackColor = mod_Global.Var_Color_PanelBackground
            Dim i As Integer = 0
            ' The Controls collection is copied into an array first, because removing items from
            ' the collection while enumerating it directly would break the loop.
            For Each oControl As Control In Me.pan_MOD_ACTIVE_MODULES.Controls.Cast(Of Control)().ToArray() ' Clears all buttons from main module
                If Not oControl.IsDisposed Then
                    Try

                        ' The type test is exact, so controls of other types, including any type
                        ' derived from UltraButton, stay on the panel. A failure while removing or
                        ' disposing one control is swallowed, so the remaining buttons are still
                        ' cleared.
                        If oControl.GetType Is GetType(Infragistics.Win.Misc.UltraButton) Then
                            Me.pan_MOD_ACTIVE_MODULES.Controls.Remove(oControl)
                            oControl.Dispose()
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Next

            ' Holds the most recently created button. No initial value is set, so it stays Nothing
            ' when no module is enabled, and the PictureBox3 check after the last module relies on
            ' that.
            Dim oBUTTON As Infragistics.Win.Misc.UltraButton

            Dim blnLine1 As Boolean
            blnLine1 = False


            ' This button is independent of the three type-specific servis buttons below, so a
            ' servis licence with operations enabled in the database settings produces two
            ' servis-related buttons.
            If mod_Global.G_LicenceStruct.IS_Servis_Registered And mod_Global.G_Postavke_DB.SER_HAVE_OPERACIJE Then
                'VIDLJIVO DUGME SERVIS
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "RADNI NALOZI")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_RadniNaloziOperacije_Module

            End If

            ' SER_NALOG_TYPE_INDEX selects at most one of three variants, each with its own click
            ' handler. Any other value adds no button here and uses no slot number.
            If mod_Global.G_LicenceStruct.IS_Servis_Registered And mod_Global.G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 0 Then  ' TYPE SERVIS
                'VIDLJIVO DUGME SERVIS
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                ' The label is obtained from SetControlStatic using the default text and the key
                ' MAIN_BUTTON_MODULE_SERVIS, then upper-cased. vbNewLine splits the text over two
                ' lines on the button.
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, SetControlStatic("RADNI NALOZI" & vbNewLine & "SERVIS", "MAIN_BUTTON_MODULE_SERVIS", False).ToUpper)
                AddHandler oBUTTON.Click, AddressOf CallDelegate_SERVIS_Module

            ElseIf mod_Global.G_LicenceStruct.IS_Servis_Registered And mod_Global.G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 1 Then ' TYPE AUTO SERVIS
                'VIDLJIVO DUGME SERVIS
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                ' ToUpper applies only to the second SetControlStatic result. The first part keeps
                ' whatever case SetControlStatic returns.
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, SetControlStatic("RADNI NALOZI" & vbNewLine & "SERVIS - ", "MAIN_BUTTON_MODULE_SERVIS", False) & SetControlStatic("Vozila", "SER_PREDMET_MN_NOM", False).ToUpper)
                AddHandler oBUTTON.Click, AddressOf CallDelegate_AUTO_SERVIS_Module


            ElseIf mod_Global.G_LicenceStruct.IS_Servis_Registered And mod_Global.G_Postavke_LOCAL.SER_NALOG_TYPE_INDEX = 2 Then ' TYPE FRIZERI
                'VIDLJIVO DUGME SERVIS
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "SALON LJEPOTE")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_FRIZERI_Module

            End If


            If mod_Global.G_LicenceStruct.IS_Prodaja_Registered Then
                'VIDLJIVO DUGME PRODAJA
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "PRODAJA")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_PRODAJA_Module

            End If

            If mod_Global.G_LicenceStruct.IS_Maloprodaja_Registered Then
                'VIDLJIVO DUGME POS
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "POS - MALOPRODAJA")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_POS_Module

            End If

            If mod_Global.G_LicenceStruct.IS_Robno_Registered Then
                'VIDLJIVO DUGME ROBNO
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "ROBNO")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_ROBNO_Module


            End If

            If mod_Global.G_LicenceStruct.IS_Proizvodnja_Registered Then
                'VIDLJIVO DUGME PROIZVODNJA
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "PROIZVODNJA")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_PROIZVODNJA_Module


            End If

            ' Unlike the licence-driven buttons, this one needs the local HAVE_RESERVATIONS
            ' setting and a REZ_TYPE of 0 in the database settings.
            If mod_Global.G_Postavke_LOCAL.HAVE_RESERVATIONS And mod_Global.G_Postavke_DB.REZ_TYPE = 0 Then
                'VIDLJIVO DUGME REZERVACIJE  MODUL 
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "REZERVACIJE")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_REZERVACIJE_RESURSA
            End If

            'VIDLJIVO DUGME BLAGAJNA  MODUL 
            If mod_Global.G_LicenceStruct.IS_Blagajna_Registered Then
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "BLAGAJNA")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_BLAGAJNA_Module
            End If

            If mod_Global.G_LicenceStruct.IS_PutniNalozi_Registered Then
                'VIDLJIVO DUGME PUTNI  MODUL 
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "PUTNI NALOZI")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_PUTNI_NALOZI_Module
            End If


            If mod_Global.G_LicenceStruct.IS_CRM_Registered Then
                'VIDLJIVO DUGME CRM  MODUL 
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "CRM")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_CRM_Module
            End If
            If mod_Global.G_LicenceStruct.IS_Clanarine_Registered Then

                'VIDLJIVO DUGME CLANARINE ISTEKLE   MODUL 
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "ČLANARINE")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_CLANARINE_Module
            End If

            If mod_Global.G_LicenceStruct.IS_ProjectManagment_Registered Then

                'VIDLJIVO DUGME PROJEKTNI MODUL 
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "VOĐENJE PROJEKATA")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_PROJEKTI_Module
            End If

            If mod_Global.G_LicenceStruct.IS_Campaigns_Registered Then

                'VIDLJIVO DUGME KAMPANJE    MODUL 
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "KAMPANJE")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_CAMPAIGN_Module
            End If

            If mod_Global.G_LicenceStruct.IS_MAIN_PACKAGE_Registered Then 'ACTIV MODULE  ***BASE MODULE
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                ' This label comes from SetControlStatic with the key MAIN_BUTTON_MODULE_BASE and
                ' is not upper-cased.
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, SetControlStatic("OSNOVNI MODUL", "MAIN_BUTTON_MODULE_BASE", False))
                AddHandler oBUTTON.Click, AddressOf CallDelegate_BaseModule
            End If


            ' From here on, the buttons depend only on settings flags, not on the licence
            ' structure.
            If mod_Global.G_Postavke_LOCAL.HAVE_EVIDENCIJA_MODUL Then
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "EVIDENCIJE")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_EVIDENCIJE_Module
            End If



            If mod_Global.G_Postavke_DB.RS_MODULE_ACTIVE Then
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "RADNI SATI")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_RADNI_SATI_Module
            End If

            If mod_Global.G_Postavke_DB.RS_MODULE_SMJENE_ACTIVE Then
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "SMJENE")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_RADNI_SATI_SMJENE_Module
            End If

            If mod_Global.G_Postavke_DB.SER_MODULE_OPTOMETRIJA Then
                i = i + 1
                oBUTTON = New Infragistics.Win.Misc.UltraButton
                Me.pan_MOD_ACTIVE_MODULES.Controls.Add(oBUTTON)
                SET_BUTTON_LOCATION_SIZE(oBUTTON, i, "ORDINACIJA")
                AddHandler oBUTTON.Click, AddressOf CallDelegate_OPTOMETRIJA_Module
            End If

            ' Puts PictureBox3 20 pixels to the right of the last button and stretches it to the
            ' panel's remaining width and full height. Columns advance with the slot number, so
            ' the last button created is always in the rightmost column. With 5 buttons, for
            ' example, the fifth is at X 200 with width 180, so the picture box starts at X 400.
            ' With no buttons, PictureBox3 keeps its previous bounds.
            If Not oBUTTON Is Nothing Then
                Me.PictureBox3.Location = New Point(oBUTTON.Location.X + oBUTTON.Size.Width + 20, 0)
                Me.PictureBox3.Size = New Size(Me.pan_MOD_ACTIVE_MODULES.Size.Width - Me.PictureBox3.Location.X, Me.pan_MOD_ACTIVE_MODULES.Size.Height)

            End If

        Catch ex As Exception
            ' An exception stops the sequence. Buttons added so far stay on the panel, and the
            ' message is shown instead of being passed on.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sizes and positions one module button from its 1-based slot number, sets its text and tab
    ''' order, and applies the shared main-button styling. Slots fill a column of four from top to
    ''' bottom, then continue in the next column to the right.
    ''' </summary>
    Sub SET_BUTTON_LOCATION_SIZE(ByRef oBUTTON As Infragistics.Win.Misc.UltraButton, ByVal iRED_BR As Integer, ByVal sDisplayText As String)

        Try
            ' Pixel constants: 10 is the margin and gap, 180 is the button width and 90 is the
            ' button height. The Size below uses Con_YStart as width and Con_VisinaButton as
            ' height.
            Dim Con_Xstart = 10
            Dim Con_YStart = 180
            Dim Con_VisinaButton = 90
            Dim ButtonPerLine = 4
            Dim iLocationY As Integer = 0
            Dim iLocationX As Integer = 0

            ' A slot that is a multiple of four is the bottom of its column. For example, slot 4
            ' gives iLocationX 4*10+3*90 = 310 and iLocationY 1*10+0*180 = 10. Slot 8 gives
            ' iLocationX 310 and iLocationY 2*10+1*180 = 200.
            If iRED_BR Mod ButtonPerLine = 0 Then
                iLocationX = ButtonPerLine * Con_Xstart + (ButtonPerLine - 1) * Con_VisinaButton
                iLocationY = (iRED_BR \ ButtonPerLine) * Con_Xstart + ((iRED_BR \ ButtonPerLine) - 1) * Con_YStart

            Else
                ' For other slots, the row is slot Mod 4 and the column is slot \ 4 + 1. Slot 5
                ' gives iLocationX 1*10+0*90 = 10 and iLocationY 2*10+1*180 = 200, the top of the
                ' second column. Rows step by 100 (height plus gap) and columns by 190 (width plus
                ' gap).
                iLocationX = (iRED_BR Mod ButtonPerLine) * Con_Xstart + ((iRED_BR Mod ButtonPerLine) - 1) * Con_VisinaButton
                iLocationY = ((iRED_BR \ ButtonPerLine) + 1) * Con_Xstart + (iRED_BR \ ButtonPerLine) * Con_YStart

            End If

            oBUTTON.Size = New System.Drawing.Size(Con_YStart, Con_VisinaButton)
            ' iLocationY is passed as X and iLocationX as Y. So iLocationX is the vertical
            ' position within a column and iLocationY is the horizontal position of the column;
            ' slot 5 ends up at (200, 10).
            oBUTTON.Location = New System.Drawing.Point(iLocationY, iLocationX)

            oBUTTON.Text = sDisplayText
            ' This is the same styling routine the Set_MOD_* methods apply to the designer-placed
            ' buttons, so run-time buttons look like the fixed ones.
            SET_GUI_MAIN_BUTTON(oBUTTON)

            ' Tab order follows the creation order in Set_MOD_ACTIVE_Buttons.
            oBUTTON.TabIndex = iRED_BR

        Catch ex As Exception
            ' The caller adds the button to the panel before calling and attaches the click
            ' handler afterwards. So after a failure here the button remains on the panel and
            ' still gets its handler, keeping whatever properties were set before the exception.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Paints the salon panel and styles its fixed, designer-placed buttons. Nothing is created or
    ''' removed here, and visibility is left to SetFisplayForm.
    ''' </summary>
    Sub Set_MOD_SalonButtons()
        pan_MOD_Frizeri.BackColor = mod_Global.Var_Color_PanelBackground

        SET_GUI_MAIN_BUTTON(btn_M4_CRM)
        SET_GUI_MAIN_BUTTON(btn_M4_MP)
        SET_GUI_MAIN_BUTTON(btn_M4_OM)
        SET_GUI_MAIN_BUTTON(btn_M4_REZ)
        SET_GUI_MAIN_BUTTON(btn_M4_ROB)
        SET_GUI_MAIN_BUTTON(btn_M4_SALON)


    End Sub

    ''' <summary>
    ''' Paints the servis panel and styles all of its buttons, including both btn_M2_SER and
    ''' btn_M2_SERV, whichever of them SetFisplayForm shows.
    ''' </summary>
    Sub Set_MOD_ServisButtons()
        pan_MOD_Servis.BackColor = mod_Global.Var_Color_PanelBackground

        SET_GUI_MAIN_BUTTON(btn_M2_CRM)
        SET_GUI_MAIN_BUTTON(btn_M2_MP)
        SET_GUI_MAIN_BUTTON(btn_M2_OM)
        SET_GUI_MAIN_BUTTON(btn_M2_REZ)
        SET_GUI_MAIN_BUTTON(btn_M2_ROB)
        SET_GUI_MAIN_BUTTON(btn_M2_SERV)
        SET_GUI_MAIN_BUTTON(btn_M2_SER)
        SET_GUI_MAIN_BUTTON(btn_M2_VP)

    End Sub

    ''' <summary>
    ''' Paints the maloprodaja panel and styles its fixed buttons.
    ''' </summary>
    Sub Set_MOD_MaloprodajasButtons()
        pan_MOD_Maloprodaja.BackColor = mod_Global.Var_Color_PanelBackground
        SET_GUI_MAIN_BUTTON(btn_M3_BL)
        SET_GUI_MAIN_BUTTON(btn_M3_CRM)
        SET_GUI_MAIN_BUTTON(btn_M3_MP)
        SET_GUI_MAIN_BUTTON(btn_M3_OM)
        SET_GUI_MAIN_BUTTON(btn_M3_REZ)
        SET_GUI_MAIN_BUTTON(btn_M3_ROB)

    End Sub

    ''' <summary>
    ''' Paints the prodaja panel and styles its fixed buttons.
    ''' </summary>
    Sub Set_MOD_ProdajaButtons()
        pan_MOD_Prodaja.BackColor = mod_Global.Var_Color_PanelBackground
        SET_GUI_MAIN_BUTTON(btn_M5_BL)
        SET_GUI_MAIN_BUTTON(btn_M5_CLAN)
        SET_GUI_MAIN_BUTTON(btn_M5_CRM)
        SET_GUI_MAIN_BUTTON(btn_M5_KAMP)
        SET_GUI_MAIN_BUTTON(btn_M5_MP)
        SET_GUI_MAIN_BUTTON(btn_M5_PROIZVODNJA)
        SET_GUI_MAIN_BUTTON(btn_M5_OM)
        SET_GUI_MAIN_BUTTON(btn_M5_PROJ)
        SET_GUI_MAIN_BUTTON(btn_M5_PUT)
        SET_GUI_MAIN_BUTTON(btn_M5_REZ)
        SET_GUI_MAIN_BUTTON(btn_M5_ROB)
        SET_GUI_MAIN_BUTTON(btn_M5_VP)


    End Sub
    ''' <summary>
    ''' Paints the all-modules panel and styles its fixed buttons.
    ''' </summary>
    Sub Set_MOD_AllButtons()
        pan_MOD_All.BackColor = mod_Global.Var_Color_PanelBackground

        SET_GUI_MAIN_BUTTON(btn_M1_BL)
        SET_GUI_MAIN_BUTTON(btn_M1_CLAN)
        SET_GUI_MAIN_BUTTON(btn_M1_CRM)
        SET_GUI_MAIN_BUTTON(btn_M1_KAMP)
        SET_GUI_MAIN_BUTTON(btn_M1_MP)
        SET_GUI_MAIN_BUTTON(btn_M1_OM)

        SET_GUI_MAIN_BUTTON(btn_M1_PROJ)
        SET_GUI_MAIN_BUTTON(btn_M1_PUT)
        SET_GUI_MAIN_BUTTON(btn_M1_REZ)
        SET_GUI_MAIN_BUTTON(btn_M1_ROB)
        SET_GUI_MAIN_BUTTON(btn_M1_SALON)
        SET_GUI_MAIN_BUTTON(btn_M1_SER)
        SET_GUI_MAIN_BUTTON(btn_M1_SERV)
        SET_GUI_MAIN_BUTTON(btn_M1_VP)

        ' btnProizvodnja does not follow the btn_M1_ naming but is styled together with the
        ' all-modules buttons.
        SET_GUI_MAIN_BUTTON(btnProizvodnja)

    End Sub

    ''' <summary>
    ''' Chooses the start view from DISPLAY_START_FORM_INDEX. Each value from 0 to 6 shows one
    ''' panel, hides the other five and styles only that panel's buttons. A value outside 0 to 6
    ''' changes nothing, and any exception is swallowed without a message.
    ''' </summary>
    Sub SetFisplayForm()
        Try

            If G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 0 Then ' SVI MODULI
                Me.pan_MOD_All.Visible = True
                Me.pan_MOD_Maloprodaja.Visible = False
                Me.pan_MOD_Servis.Visible = False
                Me.pan_MOD_Frizeri.Visible = False
                Me.pan_MOD_Prodaja.Visible = False
                Me.pan_MOD_ACTIVE_MODULES.Visible = False
                Set_MOD_AllButtons()

            ElseIf G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 6 Then 'ACTIVE MODULES
                ' This is the only branch that builds buttons at run time. btn_M2_SER and
                ' btn_M2_SERV are hidden here even though their panel is hidden as well.
                Me.pan_MOD_ACTIVE_MODULES.Visible = True

                Me.pan_MOD_All.Visible = False
                Me.pan_MOD_Maloprodaja.Visible = False
                Me.pan_MOD_Servis.Visible = False
                btn_M2_SER.Visible = False
                btn_M2_SERV.Visible = False

                Me.pan_MOD_Frizeri.Visible = False
                Me.pan_MOD_Prodaja.Visible = False

                Set_MOD_ACTIVE_Buttons()

            ElseIf G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 1 Then 'SERVIS
                ' Indices 1 and 2 share pan_MOD_Servis and differ only in which of btn_M2_SER and
                ' btn_M2_SERV is visible. The same styling routine runs for both.
                Me.pan_MOD_All.Visible = False
                Me.pan_MOD_Maloprodaja.Visible = False
                Me.pan_MOD_Servis.Visible = True

                btn_M2_SER.Visible = True
                btn_M2_SERV.Visible = False

                Me.pan_MOD_Frizeri.Visible = False
                Me.pan_MOD_Prodaja.Visible = False
                Me.pan_MOD_ACTIVE_MODULES.Visible = False

                Set_MOD_ServisButtons()

            ElseIf G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 2 Then 'AUTO SERVIS
                Me.pan_MOD_All.Visible = False
                Me.pan_MOD_Maloprodaja.Visible = False
                Me.pan_MOD_Servis.Visible = True
                Me.pan_MOD_Frizeri.Visible = False
                btn_M2_SER.Visible = False
                btn_M2_SERV.Visible = True
                Me.pan_MOD_Prodaja.Visible = False
                Me.pan_MOD_ACTIVE_MODULES.Visible = False


                Set_MOD_ServisButtons()

            ElseIf G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 3 Then 'PRODAJA
                Me.pan_MOD_All.Visible = False
                Me.pan_MOD_Servis.Visible = False
                Me.pan_MOD_Frizeri.Visible = False
                Me.pan_MOD_Maloprodaja.Visible = False
                Me.pan_MOD_Prodaja.Visible = True
                Me.pan_MOD_ACTIVE_MODULES.Visible = False

                Set_MOD_ProdajaButtons()

            ElseIf G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 4 Then 'SALON LJEPOTE
                Me.pan_MOD_All.Visible = False
                Me.pan_MOD_Servis.Visible = False
                Me.pan_MOD_Maloprodaja.Visible = False
                Me.pan_MOD_Frizeri.Visible = True
                Me.pan_MOD_Prodaja.Visible = False
                Me.pan_MOD_ACTIVE_MODULES.Visible = False
                Set_MOD_SalonButtons()

            ElseIf G_Postavke_LOCAL.DISPLAY_START_FORM_INDEX = 5 Then 'MALOPRODAJA
                ' pan_MOD_Maloprodaja is set twice in this branch. The later assignment of True
                ' wins, so the panel ends up visible.
                Me.pan_MOD_All.Visible = False
                Me.pan_MOD_Servis.Visible = False
                Me.pan_MOD_Maloprodaja.Visible = False
                Me.pan_MOD_Frizeri.Visible = False
                Me.pan_MOD_Maloprodaja.Visible = True
                Me.pan_MOD_Prodaja.Visible = False
                Me.pan_MOD_ACTIVE_MODULES.Visible = False
                Set_MOD_MaloprodajasButtons()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles every close of the main form. If var_IsFormCLOSE_OK is already True, the close goes
    ''' ahead; otherwise EndProcedure runs and this close is cancelled.
    ''' </summary>
    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If var_IsFormCLOSE_OK = True Then
            ' Resetting the flag makes the permission one-shot: the next close attempt is
            ' intercepted again unless the flag is set once more.
            var_IsFormCLOSE_OK = False
            Exit Sub

        End If

        Call EndProcedure()


        ' The close is cancelled even after EndProcedure returns, so this attempt never closes the
        ' form by itself. Only a later close with the flag set goes through.
        e.Cancel = True


    End Sub

End Class
