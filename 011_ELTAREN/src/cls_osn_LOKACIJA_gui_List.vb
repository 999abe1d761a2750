' Builds and drives a Windows Forms view of terasa items and their stol buttons from a dataset,
' with one terasa item per table and one stol button per row. The constructor creates each
' cls_osn_LOKACIJA_gui_Item, stacks its stol panel hidden inside v_Panel_STOLOVI and puts its
' button on v_Panel_TERASE. It also subscribes to the item's events. Clicking a terasa shows that
' item's panel and hides the previously selected one, and stol clicks are re-raised to the owner.
' Public display methods restyle stol buttons from query tables, matching rows by stol ID held in
' each button's Tag. Other methods read button positions back into tables and write them to the
' database.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports DRATATO

Public Class cls_osn_LOKACIJA_gui_List


    ''' <summary>
    ''' Source of the per-terasa dataset read by the constructor and of Stolovi_Dtable, which
    ''' Rest_Functions_Get_STOLOVI_DTABLE_FREE compares against the buttons currently placed.
    ''' </summary>
    Public Obj_TeraseStoloviObj As cls_osn_LokacijeResursi


    ''' <summary>
    ''' Items in the order of the dataset's tables; that order drives the button grid layout, and
    ''' index 0 is the item Rest_Functions_Select_TAB_FIRST_TERASA selects.
    ''' </summary>
    Public v_cls_osn_TERASA_gui_Item_ListOf_TERASE As New List(Of cls_osn_LOKACIJA_gui_Item)

    ''' <summary>
    ''' Host for every item's stol panel; all are docked Fill on top of each other, so the one made
    ''' visible by the terasa click handler is what the user sees.
    ''' </summary>
    Public v_Panel_STOLOVI As New Panel
    ''' <summary>
    ''' Host for the terasa buttons; their size and position are set only in Panel_Resize_TERASE.
    ''' </summary>
    Public v_Panel_TERASE As New Panel


    ''' <summary>
    ''' Row count of the terasa button grid, recomputed on every resize of v_Panel_TERASE.
    ''' </summary>
    Public v_Panel_TERASE_Heigth As Integer
    ''' <summary>
    ''' Column count of the terasa button grid; the resize handler overwrites it while laying out
    ''' the last row, so it only holds the first rows' count until the next resize.
    ''' </summary>
    Public v_Panel_TERASE_Width As Integer

    ''' <summary>
    ''' Raised with the clicked stol's tag whenever any item reports a stol click, so owners
    ''' subscribe here rather than to each item.
    ''' </summary>
    Public Event Event_Button_STOL_Clicked(Stol_TAG As cls_osn_LOKACIJA_Btn_Tag_RESURS)

    ''' <summary>
    ''' Passed unchanged to every item created in the constructor; stored for that only.
    ''' </summary>
    Private v_Event_Flag_STOL_CLICKED As Boolean
    Private v_Event_Flag_STOL_MOVING As Boolean


    ''' <summary>
    ''' The two flags are handed to each item's constructor; the dataset must already be filled,
    ''' because its tables are read once here and later changes to it are not picked up.
    ''' </summary>
    Public Sub New(in_Stol_Click_Event_Fired As Boolean, in_Stol_Moving_Event_Fired As Boolean, in_TeraseStoloviObj As cls_osn_LokacijeResursi)
        Try

            Obj_TeraseStoloviObj = in_TeraseStoloviObj

            v_Event_Flag_STOL_CLICKED = in_Stol_Click_Event_Fired
            v_Event_Flag_STOL_MOVING = in_Stol_Moving_Event_Fired


            'Ui Set Colors
            v_Panel_STOLOVI.BackColor = var_Color_Panel_STOLOVI_BackColor
            ' The colour values come from shared settings outside this class.
            v_Panel_TERASE.BackColor = var_Color_Panel_TERASE_BackColor

            v_Panel_STOLOVI.Dock = DockStyle.Fill
            v_Panel_TERASE.Dock = DockStyle.Fill


            ' Subscribed before any buttons exist; buttons get no size or position until
            ' v_Panel_TERASE actually resizes, for example when it is docked into its parent.
            AddHandler v_Panel_TERASE.Resize, AddressOf Panel_Resize_TERASE


            'for each Terasa in Dataset 
            For Each TerasaLocationsTable As DataTable In in_TeraseStoloviObj.TeraseStolovi_Dset.Tables

                ' Each table becomes one item: its Namespace is used as the item ID, compared
                ' later against integer IDs, and its TableName is used as the display name. The
                ' same ID and name are copied into the button's tag object so the click handler
                ' can find the item again.
                Dim v_Button_Terasa_tagObject As New cls_osn_LOKACIJA_Btn_Tag_Lokacija
                Dim v_TerasaItem_OBJECT As New cls_osn_LOKACIJA_gui_Item(v_Event_Flag_STOL_CLICKED, v_Event_Flag_STOL_MOVING)

                v_Button_Terasa_tagObject.ID = TerasaLocationsTable.Namespace
                v_Button_Terasa_tagObject.Naziv = TerasaLocationsTable.TableName
                v_TerasaItem_OBJECT.v_Terasa_ID = TerasaLocationsTable.Namespace
                v_TerasaItem_OBJECT.v_Terasa_NAME = TerasaLocationsTable.TableName

                ' The click handler reads this tag back, so every terasa button must carry a
                ' cls_osn_LOKACIJA_Btn_Tag_Lokacija.
                v_TerasaItem_OBJECT.v_Button_TERASA.Tag = v_Button_Terasa_tagObject


                ' Panels start hidden; nothing shows until a terasa click or
                ' Rest_Functions_Select_TAB_FIRST_TERASA makes one visible.
                v_TerasaItem_OBJECT.v_Panel_STOLOVI.Visible = False
                v_TerasaItem_OBJECT.v_Panel_STOLOVI.Dock = DockStyle.Fill

                ' Every button starts in the inactive style; the click handler switches the chosen
                ' one to active.
                SET_GUI_FORMS_ULTRA_BUTTON_TERASE_INACTIVE(v_TerasaItem_OBJECT.v_Button_TERASA)

                v_Panel_STOLOVI.Controls.Add(v_TerasaItem_OBJECT.v_Panel_STOLOVI)
                v_Panel_TERASE.Controls.Add(v_TerasaItem_OBJECT.v_Button_TERASA)

                v_cls_osn_TERASA_gui_Item_ListOf_TERASE.Add(v_TerasaItem_OBJECT)


                ' Item events are routed through this class so the selection state across items
                ' can be kept in one place.
                AddHandler v_TerasaItem_OBJECT.Event_Button_TERASA_Clicked, AddressOf EventHandler_Button_TERASA_Clicked
                AddHandler v_TerasaItem_OBJECT.Event_Button_STOL_Clicked, AddressOf EventHandler_Button_STOL_Clicked


                'for each STOL in Dataset Terasa Table
                For Each StolRow As DataRow In TerasaLocationsTable.Rows
                    ' One stol button per row, created by the item itself.
                    v_TerasaItem_OBJECT.Stol_INSERT(StolRow)
                Next


                ' Called after all rows are inserted so the button text reflects the full set of
                ' stol buttons.
                v_TerasaItem_OBJECT.Terasa_Button_RedisplayText()
            Next

        Catch ex As Exception
            ' Any failure stops building at the current table; items already added stay in the
            ' list and are still usable.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each item is torn down first, and then its event subscriptions are removed. The resize
    ''' handler is unsubscribed last so no layout runs against destroyed items.
    ''' </summary>
    Public Sub Destroy_Object()
        Try

            For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE
                v_TerasaItem_OBJECT.Destroy_Object()
                v_TerasaItem_OBJECT = Nothing
            Next

            For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE
                RemoveHandler v_TerasaItem_OBJECT.Event_Button_TERASA_Clicked, AddressOf EventHandler_Button_TERASA_Clicked
                RemoveHandler v_TerasaItem_OBJECT.Event_Button_STOL_Clicked, AddressOf EventHandler_Button_STOL_Clicked
                v_TerasaItem_OBJECT = Nothing
            Next

            RemoveHandler v_Panel_TERASE.Resize, AddressOf Panel_Resize_TERASE


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Lays the terasa buttons out as a grid that fills v_Panel_TERASE, with up to 4 per row for 1
    ''' to 4 items, 2 rows for 5 to 8, 3 rows for 9 to 12, 4 rows for 13 to 16 and 5 rows beyond
    ''' that.
    ''' </summary>
    Private Sub Panel_Resize_TERASE(sender As Object, e As EventArgs)
        Try

            ' With no items there is nothing to place, and the divisions below would have no
            ' columns.
            If v_cls_osn_TERASA_gui_Item_ListOf_TERASE.Count = 0 Then Exit Sub

            Dim tmpTotalTerasas As Integer = v_cls_osn_TERASA_gui_Item_ListOf_TERASE.Count
            ' Gap in pixels between buttons and at the edges; the size formulas reserve columns+1
            ' and rows+1 gaps, which is currently zero.
            Dim BUTTON_SPACE_BETWEEN As Integer = 0

            If tmpTotalTerasas < 5 Then
                v_Panel_TERASE_Heigth = 1
                v_Panel_TERASE_Width = tmpTotalTerasas
            ElseIf tmpTotalTerasas < 9 Then 'Konkretan broj terasa
                v_Panel_TERASE_Heigth = 2
                ' The Double result is rounded to even on assignment to Integer; for 5 items 2.5
                ' gives 2, and for 7 items 3.5 gives 4.
                v_Panel_TERASE_Width = tmpTotalTerasas / 2
            ElseIf tmpTotalTerasas < 13 Then 'Konkretan broj terasa
                v_Panel_TERASE_Heigth = 3
                v_Panel_TERASE_Width = tmpTotalTerasas / 3
            ElseIf tmpTotalTerasas < 17 Then 'Konkretan broj terasa
                v_Panel_TERASE_Heigth = 4
                v_Panel_TERASE_Width = tmpTotalTerasas / 4
            Else
                v_Panel_TERASE_Heigth = 5
                v_Panel_TERASE_Width = tmpTotalTerasas / 5
            End If

            ' Guards the divisions below against a zero count.
            If v_Panel_TERASE_Width = 0 Then v_Panel_TERASE_Width = 1
            If v_Panel_TERASE_Heigth = 0 Then v_Panel_TERASE_Heigth = 1


            Dim tmpPanelW As Integer = v_Panel_TERASE.Width
            Dim tmpPanelH As Integer = v_Panel_TERASE.Height

            ' For example, an 800 by 100 panel with 7 items and gap 0 gives 4 columns and 2 rows,
            ' so each first-row button is 200 by 50.
            Dim tmpButtonW As Integer = (tmpPanelW - ((v_Panel_TERASE_Width + 1) * BUTTON_SPACE_BETWEEN)) / v_Panel_TERASE_Width
            Dim tmpButtonH As Integer = (tmpPanelH - ((v_Panel_TERASE_Heigth + 1) * BUTTON_SPACE_BETWEEN)) / v_Panel_TERASE_Heigth


            Dim tmpLocX As Integer = BUTTON_SPACE_BETWEEN
            Dim tmpLocY As Integer = BUTTON_SPACE_BETWEEN

            Dim tmpTotalCol As Integer = 1
            Dim tmpTotalRow As Integer = 1

            Dim tmpBTerasa As UltraButton

            ' Buttons are placed left to right; when the column count for the row is reached, the
            ' position moves to the start of the next row.
            For i = 0 To tmpTotalTerasas - 1
                tmpBTerasa = v_cls_osn_TERASA_gui_Item_ListOf_TERASE(i).v_Button_TERASA
                tmpBTerasa.Size = New Size(tmpButtonW, tmpButtonH)
                tmpBTerasa.Location = New Point(tmpLocX, tmpLocY)

                ' The Else branch also runs after the final button, which only moves the cursor
                ' and has no visible effect.
                If tmpTotalCol < v_Panel_TERASE_Width Then
                    'Ako totalni Column nije pun
                    tmpTotalCol += 1
                    tmpLocX = tmpLocX + tmpButtonW + BUTTON_SPACE_BETWEEN
                Else
                    'Ako totalni Column eq ili gt, new Row
                    tmpTotalCol = 1
                    tmpTotalRow += 1

                    tmpLocX = BUTTON_SPACE_BETWEEN
                    tmpLocY = tmpLocY + tmpButtonH + BUTTON_SPACE_BETWEEN


                    'ako je ovo zadnji row odradit cu sve
                    If tmpTotalRow = v_Panel_TERASE_Heigth Then
                        ' The last row takes whatever items remain and spreads them over the full
                        ' width. With 7 items, row 1 holds 4, and row 2 gets 7 - 4 = 3 columns of
                        ' about 267 pixels each in an 800 pixel panel. With 5 items, the rounded
                        ' width of 2 leaves 3 buttons for row 2.
                        v_Panel_TERASE_Width = tmpTotalTerasas - ((tmpTotalRow - 1) * v_Panel_TERASE_Width)
                        tmpButtonW = (tmpPanelW - ((v_Panel_TERASE_Width + 1) * BUTTON_SPACE_BETWEEN)) / v_Panel_TERASE_Width
                        tmpButtonH = (tmpPanelH - ((v_Panel_TERASE_Heigth + 1) * BUTTON_SPACE_BETWEEN)) / v_Panel_TERASE_Heigth
                    End If

                End If


            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Forwards a stol click from any item unchanged to subscribers of Event_Button_STOL_Clicked.
    ''' </summary>
    Private Sub EventHandler_Button_STOL_Clicked(in_Stol_TAG As cls_osn_LOKACIJA_Btn_Tag_RESURS)
        Try

            RaiseEvent Event_Button_STOL_Clicked(in_Stol_TAG)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Finds the clicked item by comparing item ID with the tag ID. It does not set
    ''' v_Terasa_Selected on that item, which is why Rest_Functions_Select_TAB_FIRST_TERASA sets the
    ''' flag itself before calling here.
    ''' </summary>
    Private Sub EventHandler_Button_TERASA_Clicked(in_Terasa_TAG As cls_osn_LOKACIJA_Btn_Tag_Lokacija)

        ' Display Odredjena terasa, disable Others
        Try


            For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                ' Every item whose ID matches is shown and styled active; IDs come from table
                ' Namespaces, so duplicates would show more than one panel.
                If v_TerasaItem_OBJECT.v_Terasa_ID = in_Terasa_TAG.ID Then
                    'Clicked TERASA
                    v_TerasaItem_OBJECT.v_Panel_STOLOVI.Visible = True
                    SET_GUI_FORMS_ULTRA_BUTTON_TERASE_ACTIVE(v_TerasaItem_OBJECT.v_Button_TERASA)

                Else
                    ' Only items still flagged as selected are hidden and restyled; the rest are
                    ' assumed to be hidden already.
                    If v_TerasaItem_OBJECT.v_Terasa_Selected = True Then
                        'Clicked - another terasa
                        v_TerasaItem_OBJECT.v_Terasa_Selected = False
                        v_TerasaItem_OBJECT.v_Panel_STOLOVI.Visible = False
                        SET_GUI_FORMS_ULTRA_BUTTON_TERASE_INACTIVE(v_TerasaItem_OBJECT.v_Button_TERASA)
                    End If
                End If

            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every stol button on every item to its empty look. The shape index is read from the
    ''' button's AccessibleName as text converted to Integer, and the label is read from
    ''' AccessibleDescription.
    ''' </summary>
    Public Sub Function_Display_STOLOVI_IMAGES_DEFAULT()

        Dim v_STOL_FontSize, v_STOL_ShapeIndex As Integer

        Try


            'for each VisibleTerasa
            For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                'for each Stol
                For Each StolButton As UltraButton In v_TerasaItem_OBJECT.v_Button_ListOf_STOLOVI
                    v_STOL_ShapeIndex = StolButton.AccessibleName
                    ' The font size is chosen by the library from label length and shape, so a
                    ' longer label on the same shape can get a smaller font.
                    v_STOL_FontSize = varConfig_TABLES_Library.GetFontSize_ByStolIndex(StolButton.AccessibleDescription.Length, v_STOL_ShapeIndex)

                    ' The button is re-enabled and its caption reset here, because the other
                    ' display methods change text and images that this method has to undo.
                    StolButton.Enabled = True
                    StolButton.Text = StolButton.AccessibleDescription
                    StolButton.Appearance.Image = varConfig_TABLES_Library.GetStolImage_Empty_ByIndex(v_STOL_ShapeIndex)
                    StolButton.Appearance.ForeColor = var_Color_Button_STOL_ForeColor
                    StolButton.PressedAppearance.Image = varConfig_TABLES_Library.GetStolImage_Empty_PRESS_ByIndex(v_STOL_ShapeIndex)
                    StolButton.Appearance.FontData.SizeInPoints = v_STOL_FontSize
                    StolButton.Appearance.FontData.Bold = DefaultableBoolean.True

                Next

            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Marks stols that have open bills. Each row is matched by wks_stol_id_fk against each
    ''' button's tag v_StolID. Only the caption, font size and pressed image change; the normal
    ''' image set elsewhere is left as is.
    ''' </summary>
    Public Sub Function_Display_STOLOVI_OTVORENI_RACUNI(in_DTable As DataTable)

        Dim v_STOL_ID As Integer
        Dim v_StolTAG As cls_osn_LOKACIJA_Btn_Tag_RESURS

        Dim v_STOL_FontSize As Integer
        Dim v_STOL_name_PresentedOnSTOL As String

        Dim rl_ID As Integer
        Dim stol_ID As Integer
        Dim konobar_ID As Integer
        Dim StolButtonShape As Integer

        Dim v_konobar_name As String
        Dim suma_racuna As Double
        Dim napomena As String


        Dim JumpOutOfLoop As Boolean


        Try


            ' Rows whose stol ID matches no button are passed over without any message.
            For Each dRow As DataRow In in_DTable.Rows

                JumpOutOfLoop = False

                ' ******* DOHVATI PARAM - iz Rezervacije
                rl_ID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(dRow("RES_RL_ID"))
                stol_ID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(dRow("wks_stol_id_fk"))
                konobar_ID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(dRow("wks_konobar_id_fk"))
                v_konobar_name = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(dRow("kn_name"))
                suma_racuna = mod_convert_data.mod_convert_data_DB_To_APP_Get_DOUBLE(dRow("suma"))
                napomena = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(dRow("wks_napomena"))
                ' *****************

                'for each VisibleTerasa
                For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                    'for each Stol
                    For Each StolButton As UltraButton In v_TerasaItem_OBJECT.v_Button_ListOf_STOLOVI

                        ' The Tag must be a cls_osn_LOKACIJA_Btn_Tag_RESURS; any other object
                        ' throws and ends the whole loop through the Catch.
                        v_StolTAG = StolButton.Tag

                        If v_StolTAG.v_StolID = stol_ID Then

                            StolButtonShape = StolButton.AccessibleName

                            ' With no waiter name, the caption is two lines: label and sum.
                            ' Otherwise the name in parentheses goes in between. A sum of 1234.5
                            ' formats as 1,234.50, using the current culture's separators.
                            If v_konobar_name = "" Then
                                v_STOL_name_PresentedOnSTOL = StolButton.AccessibleDescription & vbCrLf &
                                                              suma_racuna.ToString("####,##0.00")
                            Else

                                v_STOL_name_PresentedOnSTOL = StolButton.AccessibleDescription & vbCrLf &
                                                              "(" & v_konobar_name & ")" & vbCrLf &
                                                              suma_racuna.ToString("####,##0.00")
                            End If

                            ' The size is computed from the full multi-line caption, so the line
                            ' breaks count toward its length.
                            v_STOL_FontSize = varConfig_TABLES_Library.GetFontSize_ByStolIndex(v_STOL_name_PresentedOnSTOL.Length, StolButtonShape)


                            ' Set PRESS image on button...
                            StolButton.PressedAppearance.Image = varConfig_TABLES_Library.GetStolImage_Full_PRESS_ByIndex(StolButtonShape)
                            StolButton.Text = v_STOL_name_PresentedOnSTOL
                            StolButton.Appearance.FontData.SizeInPoints = v_STOL_FontSize

                            ' Stops at the first matching button; this flag also ends the item
                            ' loop, so one row updates at most one button even if a stol ID
                            ' repeats.
                            JumpOutOfLoop = True
                            Exit For

                        End If
                    Next
                    If JumpOutOfLoop = True Then
                        Exit For
                    End If
                Next
            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Marks reserved stols. It works like the open-bill display, but the caption starts with the
    ''' RES_OPIS value from the row instead of the button's own label. The waiter line is plain, the
    ''' sum is in parentheses, and rzz_person_name is appended when it is not empty.
    ''' </summary>
    Public Sub Function_Display_STOLOVI_REZERVACIJE(in_DTable As DataTable)

        Dim v_STOL_ID As Integer
        Dim v_StolTAG As cls_osn_LOKACIJA_Btn_Tag_RESURS

        Dim v_STOL_FontSize, v_STOL_ShapeIndex As Integer
        Dim v_STOL_name_PresentedOnSTOL As String

        Dim rz_ID As Integer
        Dim rl_ID As Integer
        Dim stol_ID As Integer
        Dim konobar_ID As Integer

        Dim v_konobar_name, v_STOL_name As String
        Dim suma_racuna As Double
        Dim napomena As String

        Dim df_checkIn As Boolean

        Dim JumpOutOfLoop As Boolean

        Try


            For Each dRow As DataRow In in_DTable.Rows

                JumpOutOfLoop = False

                ' ******* DOHVATI PARAM - iz Rezervacije
                rz_ID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(dRow("rzz_id_pk"))
                rl_ID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(dRow("RES_RL_ID"))
                stol_ID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(dRow("rzz_st_id_fk"))

                v_STOL_name = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(dRow("RES_OPIS"))

                konobar_ID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(dRow("rzz_kn_id_fk"))
                v_konobar_name = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(dRow("kn_name"))
                suma_racuna = mod_convert_data.mod_convert_data_DB_To_APP_Get_DOUBLE(dRow("rzz_ukupno"))
                napomena = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(dRow("rzz_person_name"))
                ' The check-in flag selects between the two image and colour sets below.
                df_checkIn = mod_convert_data.mod_convert_data_DB_To_APP_Get_BOOLEAN(dRow("rzz_check_in"))

                ' *****************

                'for each VisibleTerasa
                For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                    'for each Stol
                    For Each StolButton As UltraButton In v_TerasaItem_OBJECT.v_Button_ListOf_STOLOVI

                        v_StolTAG = StolButton.Tag

                        If v_StolTAG.v_StolID = stol_ID Then

                            v_STOL_ShapeIndex = StolButton.AccessibleName

                            ' For example, with label A1, waiter Ana, a sum of 50 and a person
                            ' name, the caption becomes four lines: A1, Ana, (50.00) and the name.
                            If v_konobar_name = "" Then
                                v_STOL_name_PresentedOnSTOL = v_STOL_name & vbCrLf &
                                                              suma_racuna.ToString("####,##0.00")
                            Else
                                v_STOL_name_PresentedOnSTOL = v_STOL_name & vbCrLf &
                                                              v_konobar_name & vbCrLf &
                                                              "(" & suma_racuna.ToString("####,##0.00") & ")"
                            End If


                            'Ako postoji napomena - Dodaj je !
                            If napomena <> "" Then
                                ' Appended before the font size is taken, so the person name
                                ' affects the chosen size.
                                v_STOL_name_PresentedOnSTOL = v_STOL_name_PresentedOnSTOL & vbCrLf & napomena
                            End If

                            v_STOL_FontSize = varConfig_TABLES_Library.GetFontSize_ByStolIndex(v_STOL_name_PresentedOnSTOL.Length, v_STOL_ShapeIndex)

                            ' AKO gost jos nije dosao 
                            If df_checkIn = False Then

                                'Set 3 VISUAL properties !
                                'Napravi Enable
                                StolButton.Enabled = True
                                StolButton.Appearance.Image = varConfig_TABLES_Library.GetStolImage_CurrentKonobar_ByIndex(v_STOL_ShapeIndex)
                                StolButton.Appearance.ForeColor = var_Color_Button_STOL_ForeColor_CurrentKonobar


                            Else
                                StolButton.Enabled = True

                                StolButton.Appearance.Image = varConfig_TABLES_Library.GetStolImage_DrugiKon_BezPristupa_ByIndex(v_STOL_ShapeIndex)
                                StolButton.Appearance.ForeColor = var_Color_Button_STOL_ForeColor_Disabled
                                '*********************


                            End If


                            ' The reservation ID is stored in the appearance Key, converted to
                            ' text, so a handler can read it back from the button.
                            StolButton.Appearance.Key = rz_ID

                            ' Set PRESS image on button...
                            StolButton.PressedAppearance.Image = varConfig_TABLES_Library.GetStolImage_Full_PRESS_ByIndex(v_STOL_ShapeIndex)
                            StolButton.Text = v_STOL_name_PresentedOnSTOL
                            StolButton.Appearance.FontData.SizeInPoints = v_STOL_FontSize

                            JumpOutOfLoop = True
                            Exit For

                        End If
                    Next
                    If JumpOutOfLoop = True Then
                        Exit For
                    End If
                Next
            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ' ----------------  ------------------------------------------------------------------------------------------
    Public Function Rest_Functions_Get_STOLOVI_DTABLE_SELECTED_TERASA() As DataTable

        ' Stays Nothing when the list is empty or no item is flagged selected, so callers must
        ' check for Nothing.
        Dim tmpTable As DataTable = Nothing

        Try

            If v_cls_osn_TERASA_gui_Item_ListOf_TERASE.Count <> 0 Then


                For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                    If v_TerasaItem_OBJECT.v_Terasa_Selected = True Then
                        ' The first selected item wins; its table comes from the item's own
                        ' Stol_GET_ALL.
                        tmpTable = v_TerasaItem_OBJECT.Stol_GET_ALL
                        Exit For
                    End If

                Next
            End If

            Return tmpTable

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return tmpTable
        End Try
    End Function

    Public Function Rest_Functions_Get_STOLOVI_DTABLE_ALL() As DataTable

        ' Starts from the empty stol table layout so the columns match the other stol tables used
        ' here.
        Dim tmpTable As DataTable = mod_datatables_empty_Get_STOLOVI()
        Dim tmpRow As DataRow
        Dim tmpPropStolButton As cls_osn_LOKACIJA_Btn_Tag_RESURS

        Try

            If v_cls_osn_TERASA_gui_Item_ListOf_TERASE.Count <> 0 Then


                ' One row per stol button across all items, in list order and then button order.
                For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE
                    For Each StolButton As UltraButton In v_TerasaItem_OBJECT.v_Button_ListOf_STOLOVI

                        tmpPropStolButton = StolButton.Tag

                        tmpRow = tmpTable.NewRow

                        tmpRow("RES_ID") = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(tmpPropStolButton.v_StolID)
                        tmpRow("RES_NAZIV") = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(tmpPropStolButton.v_StolName)
                        tmpRow("RES_OPIS") = mod_convert_data.mod_convert_data_DB_To_APP_Get_TEXT(tmpPropStolButton.v_StolDescription)
                        ' Positions are taken from the buttons' current Location, so any moves
                        ' made on screen are what gets saved.
                        tmpRow("RES_POS_X") = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(StolButton.Location.X)
                        tmpRow("RES_POS_Y") = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(StolButton.Location.Y)
                        ' The owning item's ID, taken from its table's Namespace, becomes the
                        ' location ID of the row.
                        tmpRow("RES_RL_ID") = v_TerasaItem_OBJECT.v_Terasa_ID
                        tmpRow("RES_TIP_ID") = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(tmpPropStolButton.v_StolShape)


                        tmpTable.Rows.Add(tmpRow)


                    Next
                Next
            End If

            ' On an exception the rows added so far are still returned, so the caller can get a
            ' partial table.
            Return tmpTable

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return tmpTable
        End Try
    End Function

    ''' <summary>
    ''' Lists stols from Stolovi_Dtable that have no button on any item. Position and location are
    ''' set to DBNull because these stols are not placed anywhere.
    ''' </summary>
    Public Function Rest_Functions_Get_STOLOVI_DTABLE_FREE() As DataTable

        Dim tmpTable As DataTable = mod_datatables_empty_Get_STOLOVI()

        Dim COL_stolID As Integer

        Dim CheckStol_ExistsFlag As Boolean

        Dim tmpRow As DataRow


        Try

            For Each itmRow As DataRow In Obj_TeraseStoloviObj.Stolovi_Dtable.Rows

                COL_stolID = mod_convert_data.mod_convert_data_DB_To_APP_Get_INTEGER(itmRow("RES_ID"))

                ' A full scan of all buttons for each stol, so the cost grows with the stol count
                ' times the button count.
                CheckStol_ExistsFlag = Rest_Functions_Check_STOL_EXISTS_IN_TERASA(COL_stolID)


                If CheckStol_ExistsFlag = False Then

                    tmpRow = tmpTable.NewRow

                    tmpRow("RES_ID") = itmRow("RES_ID")
                    tmpRow("RES_NAZIV") = itmRow("RES_NAZIV")
                    tmpRow("RES_OPIS") = itmRow("RES_OPIS")

                    ' The name and shape columns are copied through; only the placement columns
                    ' are cleared.
                    tmpRow("RES_POS_X") = DBNull.Value
                    tmpRow("RES_POS_Y") = DBNull.Value
                    tmpRow("RES_RL_ID") = DBNull.Value
                    tmpRow("RES_TIP_ID") = itmRow("RES_TIP_ID")

                    tmpTable.Rows.Add(tmpRow)

                End If

            Next

            Return tmpTable

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return tmpTable
        End Try
    End Function

    ''' <summary>
    ''' Marks the first item selected and then runs the normal click path, so its panel shows and
    ''' its button turns active. Nothing happens when there are no items.
    ''' </summary>
    Public Sub Rest_Functions_Select_TAB_FIRST_TERASA()
        Try


            If v_cls_osn_TERASA_gui_Item_ListOf_TERASE.Count <> 0 Then

                Dim tmpTerasaTAG As cls_osn_LOKACIJA_Btn_Tag_Lokacija

                v_cls_osn_TERASA_gui_Item_ListOf_TERASE(0).v_Terasa_Selected = True
                tmpTerasaTAG = v_cls_osn_TERASA_gui_Item_ListOf_TERASE(0).v_Button_TERASA.Tag

                ' The flag set just above is what later lets the click handler hide this item when
                ' another is clicked.
                EventHandler_Button_TERASA_Clicked(tmpTerasaTAG)

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one stol to the first item whose ID equals terasa_ID; if no item matches, the row is
    ''' dropped without notice.
    ''' </summary>
    Public Sub Rest_Functions_Insert_STOL(inRow As DataRow, terasa_ID As Integer)

        Try

            For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                If v_TerasaItem_OBJECT.v_Terasa_ID = terasa_ID Then
                    v_TerasaItem_OBJECT.Stol_INSERT(inRow)
                    Exit For
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Removes a stol through the matching item's Stol_DELETE; if the ID matches no item, nothing
    ''' changes.
    ''' </summary>
    Public Sub Rest_Functions_Delete_STOL(in_stol_ID As Integer, in_terasa_ID As Integer)
        Try

            '******************* MAKNI PRECE *************************
            If v_cls_osn_TERASA_gui_Item_ListOf_TERASE.Count <> 0 Then

                For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                    If v_TerasaItem_OBJECT.v_Terasa_ID = in_terasa_ID Then
                        v_TerasaItem_OBJECT.Stol_DELETE(in_stol_ID)
                        Exit For
                    End If
                Next

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True as soon as any button on any item carries this stol ID. An exception returns
    ''' False, so Rest_Functions_Get_STOLOVI_DTABLE_FREE would then list that stol as free.
    ''' </summary>
    Private Function Rest_Functions_Check_STOL_EXISTS_IN_TERASA(in_Stol_ID As Integer) As Boolean
        Try


            For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                Dim tmpStolTAG As cls_osn_LOKACIJA_Btn_Tag_RESURS

                For Each StolButton As UltraButton In v_TerasaItem_OBJECT.v_Button_ListOf_STOLOVI

                    tmpStolTAG = StolButton.Tag
                    If tmpStolTAG.v_StolID = in_Stol_ID Then
                        Return True
                    End If


                Next

            Next
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the first item flagged selected, or Nothing before any selection is made.
    ''' </summary>
    Public Function Rest_Functions_Get_SELECTED_TERASA_OBJECT() As cls_osn_LOKACIJA_gui_Item

        Dim tmpTerasaObject As cls_osn_LOKACIJA_gui_Item = Nothing

        Try

            For Each v_TerasaItem_OBJECT As cls_osn_LOKACIJA_gui_Item In v_cls_osn_TERASA_gui_Item_ListOf_TERASE

                If v_TerasaItem_OBJECT.v_Terasa_Selected = True Then
                    tmpTerasaObject = v_TerasaItem_OBJECT
                    Exit For
                End If
            Next

            Return tmpTerasaObject

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return tmpTerasaObject
        End Try
    End Function
    ''' <summary>
    ''' Collects every button's current position and writes all of them in one pass; a database
    ''' error from Update_RESOURCE_LOCATONS is shown here as a message box.
    ''' </summary>
    Public Sub Rest_Functions_Save_ALL_INTO_DATABASE()


        Try
            Dim tmpDTable As DataTable
            tmpDTable = Rest_Functions_Get_STOLOVI_DTABLE_ALL()
            Update_RESOURCE_LOCATONS(tmpDTable)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Writes RES_POS_X and RES_POS_Y for each row's RES_ID, one update call per row in table
    ''' order. A failure stops the loop and leaves the earlier rows already written.
    ''' </summary>
    Public Function Update_RESOURCE_LOCATONS(ByVal ResourcesList As DataTable)
        Try

            ' The shared data-access object is created on first use with the global connection
            ' string and then reused by later calls.
            If mod_GLOBAL_REZERVACIJE_GUI.DB_RESOURCES Is Nothing Then
                mod_GLOBAL_REZERVACIJE_GUI.DB_RESOURCES = New DAL_DB_RESOURCE(G_ConString)
            End If

            Dim reccount As Integer = ResourcesList.Rows.Count
            For rwcount As Integer = 0 To reccount - 1
                mod_GLOBAL_REZERVACIJE_GUI.DB_RESOURCES.RES_RESOURCES_Update_RESOURCE_LOCATON(ResourcesList.Rows(rwcount)("RES_ID"), ResourcesList.Rows(rwcount)("RES_POS_X"), ResourcesList.Rows(rwcount)("RES_POS_Y"))
            Next

        Catch ex As Exception
            ' Rethrows with the same message so the caller's Catch decides how to report it; the
            ' new exception carries the original's inner exception, not the original itself.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
