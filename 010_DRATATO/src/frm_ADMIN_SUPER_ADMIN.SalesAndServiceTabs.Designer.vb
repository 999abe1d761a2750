Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_SUPER_ADMIN))
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.cmsCoppy.Name = "ContextMenuStrip1"
        Me.cmsCoppy.Size = New System.Drawing.Size(112, 26)
        Me.cmsCoppy.Text = "Kopiraj"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AutoToolTip = True
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.ToolStripMenuItem1.Text = "Kopiraj"
        '
        'cbRezervacije
        '
        Me.cbRezervacije.AutoSize = True
        Me.cbRezervacije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRezervacije.Location = New System.Drawing.Point(22, 453)
        Me.cbRezervacije.Name = "cbRezervacije"
        Me.cbRezervacije.Size = New System.Drawing.Size(226, 17)
        Me.cbRezervacije.TabIndex = 606
        Me.cbRezervacije.Text = "Rezervacije --> DODATNI MODUL (cjenik)"
        Me.cbRezervacije.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(12, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 21)
        Me.Label2.TabIndex = 598
        Me.Label2.Text = "Fiskalizacija uključena"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(12, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 21)
        Me.Label1.TabIndex = 597
        Me.Label1.Text = "Prikaz početne forme:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbExport_MICRONIC
        '
        Me.cbExport_MICRONIC.AutoSize = True
        Me.cbExport_MICRONIC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbExport_MICRONIC.Location = New System.Drawing.Point(22, 353)
        Me.cbExport_MICRONIC.Name = "cbExport_MICRONIC"
        Me.cbExport_MICRONIC.Size = New System.Drawing.Size(274, 17)
        Me.cbExport_MICRONIC.TabIndex = 608
        Me.cbExport_MICRONIC.Text = "Izvoz računa / skladišnih dokumenata za MICRONIC"
        Me.cbExport_MICRONIC.UseVisualStyleBackColor = True
        '
        'cmbDisplayMode
        '
        Me.cmbDisplayMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValueListItem1.DataValue = "ValueListItem0"
        ValueListItem1.DisplayText = "SVI MODULI"
        ValueListItem2.DataValue = "ValueListItem1"
        ValueListItem2.DisplayText = "SERVIS OPCENITO"
        ValueListItem3.DataValue = "ValueListItem2"
        ValueListItem3.DisplayText = "AUTO_SERVIS"
        ValueListItem4.DataValue = "PRODAJA"
        ValueListItem5.DataValue = "ValueListItem4"
        ValueListItem5.DisplayText = "SALON LJEPOTE"
        ValueListItem6.DataValue = "ValueListItem5"
        ValueListItem6.DisplayText = "MALOPRODAJA"
        ValueListItem7.DataValue = "ValueListItem6"
        ValueListItem7.DisplayText = "AKTIVNI MODULI"
        Me.cmbDisplayMode.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7})
        Me.cmbDisplayMode.Location = New System.Drawing.Point(157, 7)
        Me.cmbDisplayMode.Name = "cmbDisplayMode"
        Me.cmbDisplayMode.Size = New System.Drawing.Size(824, 25)
        Me.cmbDisplayMode.TabIndex = 596
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.panDodatneOpcije)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(995, 673)
        '
        'panDodatneOpcije
        '
        Me.panDodatneOpcije.AutoScroll = True
        Me.panDodatneOpcije.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.panDodatneOpcije.Controls.Add(Me.cbSET_FIN_KUPON_POS)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIS_ACTIVE)
        Me.panDodatneOpcije.Controls.Add(Me.CBFIN_UPLATNICA_ART_OPIS_PRINT)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_HAVE_NAPOJNICE)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND)
        Me.panDodatneOpcije.Controls.Add(Me.statQR_CODE_POS_WIDTH)
        Me.panDodatneOpcije.Controls.Add(Me.btnQR_CODE_POS_WIDTH)
        Me.panDodatneOpcije.Controls.Add(Me.lblQR_CODE_POS_WIDTH)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_PRINT_PROMET_BLAGAJNICI)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_recepti)
        Me.panDodatneOpcije.Controls.Add(Me.chk_FIN_HAVE_ERACUN)
        Me.panDodatneOpcije.Controls.Add(Me.cb_MP_ACCEPT_PRICES_FROM_OFFER)
        Me.panDodatneOpcije.Controls.Add(Me.UltraButton6)
        Me.panDodatneOpcije.Controls.Add(Me.lblFIN_MAX_ANUAL_INCOME)
        Me.panDodatneOpcije.Controls.Add(Me.Label35)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ)
        Me.panDodatneOpcije.Controls.Add(Me.GroupBox7)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_COUNT_THREE_DEC_PLACES)
        Me.panDodatneOpcije.Controls.Add(Me.cb_FIN_HAVE_AMBALAZA)
        Me.panDodatneOpcije.Controls.Add(Me.lblFIN_MAX_COUNT)
        Me.panDodatneOpcije.Controls.Add(Me.btnFIN_MAX_COUNT)
        Me.panDodatneOpcije.Controls.Add(Me.Label12)
        Me.panDodatneOpcije.Controls.Add(Me.cb_FIN_NO_VP_IN_MP)
        Me.panDodatneOpcije.Controls.Add(Me.cbShowPrijenosVeleprodaja)
        Me.panDodatneOpcije.Controls.Add(Me.lblTitle7)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA)
        Me.panDodatneOpcije.Controls.Add(Me.cbSYS_HAVE_PNP)
        Me.panDodatneOpcije.Controls.Add(Me.cbAllowChangeNotFiskalBill)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_EURO_BILL_PONUDA)
        Me.panDodatneOpcije.Controls.Add(Me.cbMP_MPC_CHANGE_FOR_USLUGA)
        Me.panDodatneOpcije.Controls.Add(Me.cbSYS_HAVE_PP_MARZA)
        Me.panDodatneOpcije.Controls.Add(Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL)
        Me.panDodatneOpcije.Controls.Add(Me.cb_FIN_HAVE_ZADUZENJA)
        Me.panDodatneOpcije.Controls.Add(Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT)
        Me.panDodatneOpcije.Controls.Add(Me.lblTitle1)
        Me.panDodatneOpcije.Controls.Add(Me.cb_FIN_HAVE_SELLER_ORDERS)
        Me.panDodatneOpcije.Controls.Add(Me.cbMALOPRODAJA_EXPLORER_BAR)
        Me.panDodatneOpcije.Controls.Add(Me.cbUSE_PN_OPTION)
        Me.panDodatneOpcije.Controls.Add(Me.cbUSE_PP_OPTION)
        Me.panDodatneOpcije.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDodatneOpcije.Location = New System.Drawing.Point(0, 0)
        Me.panDodatneOpcije.Name = "panDodatneOpcije"
        Me.panDodatneOpcije.Size = New System.Drawing.Size(995, 673)
        Me.panDodatneOpcije.TabIndex = 35
        '
        'cbSET_FIN_KUPON_POS
        '
        Me.cbSET_FIN_KUPON_POS.AutoSize = True
        Me.cbSET_FIN_KUPON_POS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSET_FIN_KUPON_POS.Location = New System.Drawing.Point(8, 423)
        Me.cbSET_FIN_KUPON_POS.Name = "cbSET_FIN_KUPON_POS"
        Me.cbSET_FIN_KUPON_POS.Size = New System.Drawing.Size(213, 17)
        Me.cbSET_FIN_KUPON_POS.TabIndex = 678
        Me.cbSET_FIN_KUPON_POS.Text = "Ispis kupona za vozača na pos printeru"
        Me.cbSET_FIN_KUPON_POS.UseVisualStyleBackColor = True
        '
        'cbFIS_ACTIVE
        '
        Me.cbFIS_ACTIVE.AutoSize = True
        Me.cbFIS_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIS_ACTIVE.Location = New System.Drawing.Point(11, 366)
        Me.cbFIS_ACTIVE.Name = "cbFIS_ACTIVE"
        Me.cbFIS_ACTIVE.Size = New System.Drawing.Size(210, 17)
        Me.cbFIS_ACTIVE.TabIndex = 677
        Me.cbFIS_ACTIVE.Text = "FIS - Fitosanitarni informacijski sustav "
        Me.cbFIS_ACTIVE.UseVisualStyleBackColor = True
        '
        'CBFIN_UPLATNICA_ART_OPIS_PRINT
        '
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.AutoSize = True
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.Location = New System.Drawing.Point(11, 343)
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.Name = "CBFIN_UPLATNICA_ART_OPIS_PRINT"
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.Size = New System.Drawing.Size(365, 17)
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.TabIndex = 676
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.Text = "Kod ispisa računa na HUB3A  unos  opisa stavke računa u opis plačanja"
        Me.CBFIN_UPLATNICA_ART_OPIS_PRINT.UseVisualStyleBackColor = True
        '
        'cbFIN_HAVE_NAPOJNICE
        '
        Me.cbFIN_HAVE_NAPOJNICE.AutoSize = True
        Me.cbFIN_HAVE_NAPOJNICE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_HAVE_NAPOJNICE.Location = New System.Drawing.Point(11, 385)
        Me.cbFIN_HAVE_NAPOJNICE.Name = "cbFIN_HAVE_NAPOJNICE"
        Me.cbFIN_HAVE_NAPOJNICE.Size = New System.Drawing.Size(73, 17)
        Me.cbFIN_HAVE_NAPOJNICE.TabIndex = 675
        Me.cbFIN_HAVE_NAPOJNICE.Text = "Napojnice"
        Me.cbFIN_HAVE_NAPOJNICE.UseVisualStyleBackColor = True
        '
        'cbFIN_ARTIKLI_GRUPA_OBLIGATORY
        '
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.AutoSize = True
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.Location = New System.Drawing.Point(11, 320)
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.Name = "cbFIN_ARTIKLI_GRUPA_OBLIGATORY"
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.Size = New System.Drawing.Size(249, 17)
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.TabIndex = 674
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.Text = "Obavezan unos grupe kod unosa novog artikla"
        Me.cbFIN_ARTIKLI_GRUPA_OBLIGATORY.UseVisualStyleBackColor = True
        '
        'cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND
        '
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.AutoSize = True
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.Location = New System.Drawing.Point(275, 99)
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.Name = "cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND"
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.Size = New System.Drawing.Size(178, 17)
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.TabIndex = 673
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.Text = "Ispis ambalaže samo na zahtjev"
        Me.cbFIN_ISPIS_AMBALAZA_ONLY_ON_DEMAND.UseVisualStyleBackColor = True
        '
        'statQR_CODE_POS_WIDTH
        '
        Me.statQR_CODE_POS_WIDTH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statQR_CODE_POS_WIDTH.Location = New System.Drawing.Point(636, 30)
        Me.statQR_CODE_POS_WIDTH.Name = "statQR_CODE_POS_WIDTH"
        Me.statQR_CODE_POS_WIDTH.Size = New System.Drawing.Size(217, 21)
        Me.statQR_CODE_POS_WIDTH.TabIndex = 672
        Me.statQR_CODE_POS_WIDTH.Text = "Širina  QR koda kod POS ispisa"
        '
        'btnQR_CODE_POS_WIDTH
        '
        Appearance1.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnQR_CODE_POS_WIDTH.Appearance = Appearance1
        Me.btnQR_CODE_POS_WIDTH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnQR_CODE_POS_WIDTH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnQR_CODE_POS_WIDTH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnQR_CODE_POS_WIDTH.HotTrackAppearance = Appearance2
        Me.btnQR_CODE_POS_WIDTH.Location = New System.Drawing.Point(745, 51)
        Me.btnQR_CODE_POS_WIDTH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnQR_CODE_POS_WIDTH.Name = "btnQR_CODE_POS_WIDTH"
        Me.btnQR_CODE_POS_WIDTH.Size = New System.Drawing.Size(124, 28)
        Me.btnQR_CODE_POS_WIDTH.TabIndex = 671
        Me.btnQR_CODE_POS_WIDTH.Text = "Promijeni"
        Me.btnQR_CODE_POS_WIDTH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblQR_CODE_POS_WIDTH
        '
        Me.lblQR_CODE_POS_WIDTH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQR_CODE_POS_WIDTH.ContextMenuStrip = Me.cmsCoppy
        Me.lblQR_CODE_POS_WIDTH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblQR_CODE_POS_WIDTH.Location = New System.Drawing.Point(639, 53)
        Me.lblQR_CODE_POS_WIDTH.Name = "lblQR_CODE_POS_WIDTH"
        Me.lblQR_CODE_POS_WIDTH.Size = New System.Drawing.Size(97, 23)
        Me.lblQR_CODE_POS_WIDTH.TabIndex = 670
        Me.lblQR_CODE_POS_WIDTH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbFIN_PRINT_PROMET_BLAGAJNICI
        '
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.AutoSize = True
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.Location = New System.Drawing.Point(7, 630)
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.Name = "cbFIN_PRINT_PROMET_BLAGAJNICI"
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.Size = New System.Drawing.Size(240, 17)
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.TabIndex = 669
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.Text = "Ispis prometa po blagajnicima na POS printer"
        Me.cbFIN_PRINT_PROMET_BLAGAJNICI.UseVisualStyleBackColor = True
        '
        'cbFIN_recepti
        '
        Me.cbFIN_recepti.AutoSize = True
        Me.cbFIN_recepti.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_recepti.Location = New System.Drawing.Point(8, 653)
        Me.cbFIN_recepti.Name = "cbFIN_recepti"
        Me.cbFIN_recepti.Size = New System.Drawing.Size(236, 17)
        Me.cbFIN_recepti.TabIndex = 668
        Me.cbFIN_recepti.Text = "HZZO Recepti --> DODATNI MODUL (cjenik)"
        Me.cbFIN_recepti.UseVisualStyleBackColor = True
        '
        'chk_FIN_HAVE_ERACUN
        '
        Me.chk_FIN_HAVE_ERACUN.AutoSize = True
        Me.chk_FIN_HAVE_ERACUN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chk_FIN_HAVE_ERACUN.Location = New System.Drawing.Point(11, 297)
        Me.chk_FIN_HAVE_ERACUN.Name = "chk_FIN_HAVE_ERACUN"
        Me.chk_FIN_HAVE_ERACUN.Size = New System.Drawing.Size(253, 17)
        Me.chk_FIN_HAVE_ERACUN.TabIndex = 667
        Me.chk_FIN_HAVE_ERACUN.Text = "Opcija eRačuna  --> DODATNA OPCIJA (cjenik)"
        Me.chk_FIN_HAVE_ERACUN.UseVisualStyleBackColor = True
        '
        'cb_MP_ACCEPT_PRICES_FROM_OFFER
        '
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.AutoEllipsis = True
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.Location = New System.Drawing.Point(7, 607)
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.Name = "cb_MP_ACCEPT_PRICES_FROM_OFFER"
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.Size = New System.Drawing.Size(872, 17)
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.TabIndex = 652
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.Text = resources.GetString("cb_MP_ACCEPT_PRICES_FROM_OFFER.Text")
        Me.cb_MP_ACCEPT_PRICES_FROM_OFFER.UseVisualStyleBackColor = True
        '
        'UltraButton6
        '
        Appearance3.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.UltraButton6.Appearance = Appearance3
        Me.UltraButton6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UltraButton6.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.UltraButton6.HotTrackAppearance = Appearance4
        Me.UltraButton6.Location = New System.Drawing.Point(551, 263)
        Me.UltraButton6.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraButton6.Name = "UltraButton6"
        Me.UltraButton6.Size = New System.Drawing.Size(124, 28)
        Me.UltraButton6.TabIndex = 666
        Me.UltraButton6.Text = "Promijeni"
        Me.UltraButton6.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblFIN_MAX_ANUAL_INCOME
        '
        Me.lblFIN_MAX_ANUAL_INCOME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFIN_MAX_ANUAL_INCOME.ContextMenuStrip = Me.cmsCoppy
        Me.lblFIN_MAX_ANUAL_INCOME.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFIN_MAX_ANUAL_INCOME.Location = New System.Drawing.Point(445, 265)
        Me.lblFIN_MAX_ANUAL_INCOME.Name = "lblFIN_MAX_ANUAL_INCOME"
        Me.lblFIN_MAX_ANUAL_INCOME.Size = New System.Drawing.Size(97, 23)
        Me.lblFIN_MAX_ANUAL_INCOME.TabIndex = 665
        Me.lblFIN_MAX_ANUAL_INCOME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label35.Location = New System.Drawing.Point(11, 263)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(428, 21)
        Me.Label35.TabIndex = 664
        Me.Label35.Text = "Postavljanje maksimalnog iznosa utrška za godinu (ukoliko je 0 onda nema limita):"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbFIN_PONUDA_HAVE_POTVRDA_PREUZ
        '
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.AutoSize = True
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.Location = New System.Drawing.Point(11, 215)
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.Name = "cbFIN_PONUDA_HAVE_POTVRDA_PREUZ"
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.Size = New System.Drawing.Size(361, 17)
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.TabIndex = 663
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.Text = "Dostupnost 'Potvrde o preuzimanju' u opciji 'Akcije' u detaljima ponude"
        Me.cbFIN_PONUDA_HAVE_POTVRDA_PREUZ.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblTouchFontOffest)
        Me.GroupBox7.Controls.Add(Me.Button8)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.rbHorizontal)
        Me.GroupBox7.Controls.Add(Me.rbVertical)
        Me.GroupBox7.Controls.Add(Me.cbTOUCH_MODE)
        Me.GroupBox7.Location = New System.Drawing.Point(509, 448)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(360, 104)
        Me.GroupBox7.TabIndex = 662
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Touch postavke"
        '
        'lblTouchFontOffest
        '
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblTouchFontOffest.Appearance = Appearance5
        Me.lblTouchFontOffest.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.lblTouchFontOffest.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblTouchFontOffest.Location = New System.Drawing.Point(105, 74)
        Me.lblTouchFontOffest.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblTouchFontOffest.Name = "lblTouchFontOffest"
        Me.lblTouchFontOffest.Size = New System.Drawing.Size(97, 23)
        Me.lblTouchFontOffest.TabIndex = 662
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(112, 48)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = Global.DRATATO.My.Resources.Resources.BTN_CANCEL
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gainsboro
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(208, 71)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(127, 23)
        Me.Button8.TabIndex = 661
        Me.Button8.Text = "Postavi"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 21)
        Me.Label8.TabIndex = 660
        Me.Label8.Text = "Offset fonta: "
        '
        'rbHorizontal
        '
        Me.rbHorizontal.AutoSize = True
        Me.rbHorizontal.Location = New System.Drawing.Point(149, 45)
        Me.rbHorizontal.Name = "rbHorizontal"
        Me.rbHorizontal.Size = New System.Drawing.Size(143, 20)
        Me.rbHorizontal.TabIndex = 630
        Me.rbHorizontal.Text = "Horizontalni -  grupe"
        Me.rbHorizontal.UseVisualStyleBackColor = True
        '
        'rbVertical
        '
        Me.rbVertical.AutoSize = True
        Me.rbVertical.Checked = True
        Me.rbVertical.Location = New System.Drawing.Point(10, 45)
        Me.rbVertical.Name = "rbVertical"
        Me.rbVertical.Size = New System.Drawing.Size(133, 20)
        Me.rbVertical.TabIndex = 629
        Me.rbVertical.TabStop = True
        Me.rbVertical.Text = "Vertikalni  -  grupe"
        Me.rbVertical.UseVisualStyleBackColor = True
        '
        'cbTOUCH_MODE
        '
        Me.cbTOUCH_MODE.AutoSize = True
        Me.cbTOUCH_MODE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbTOUCH_MODE.Location = New System.Drawing.Point(10, 22)
        Me.cbTOUCH_MODE.Name = "cbTOUCH_MODE"
        Me.cbTOUCH_MODE.Size = New System.Drawing.Size(105, 17)
        Me.cbTOUCH_MODE.TabIndex = 628
        Me.cbTOUCH_MODE.Text = "TOUCH VERZIJA"
        Me.cbTOUCH_MODE.UseVisualStyleBackColor = True
        '
        'cbFIN_COUNT_THREE_DEC_PLACES
        '
        Me.cbFIN_COUNT_THREE_DEC_PLACES.AutoSize = True
        Me.cbFIN_COUNT_THREE_DEC_PLACES.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_COUNT_THREE_DEC_PLACES.Location = New System.Drawing.Point(11, 238)
        Me.cbFIN_COUNT_THREE_DEC_PLACES.Name = "cbFIN_COUNT_THREE_DEC_PLACES"
        Me.cbFIN_COUNT_THREE_DEC_PLACES.Size = New System.Drawing.Size(300, 17)
        Me.cbFIN_COUNT_THREE_DEC_PLACES.TabIndex = 661
        Me.cbFIN_COUNT_THREE_DEC_PLACES.Text = "Korištenje tri decimale za količinu kod računa (inace dvije)"
        Me.cbFIN_COUNT_THREE_DEC_PLACES.UseVisualStyleBackColor = True
        '
        'cb_FIN_HAVE_AMBALAZA
        '
        Me.cb_FIN_HAVE_AMBALAZA.AutoSize = True
        Me.cb_FIN_HAVE_AMBALAZA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_FIN_HAVE_AMBALAZA.Location = New System.Drawing.Point(11, 99)
        Me.cb_FIN_HAVE_AMBALAZA.Name = "cb_FIN_HAVE_AMBALAZA"
        Me.cb_FIN_HAVE_AMBALAZA.Size = New System.Drawing.Size(161, 17)
        Me.cb_FIN_HAVE_AMBALAZA.TabIndex = 660
        Me.cb_FIN_HAVE_AMBALAZA.Text = "Uključenje opcije AMBALAŽE"
        Me.cb_FIN_HAVE_AMBALAZA.UseVisualStyleBackColor = True
        '
        'lblFIN_MAX_COUNT
        '
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblFIN_MAX_COUNT.Appearance = Appearance6
        Me.lblFIN_MAX_COUNT.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.lblFIN_MAX_COUNT.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblFIN_MAX_COUNT.Location = New System.Drawing.Point(712, 181)
        Me.lblFIN_MAX_COUNT.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblFIN_MAX_COUNT.Name = "lblFIN_MAX_COUNT"
        Me.lblFIN_MAX_COUNT.Size = New System.Drawing.Size(97, 23)
        Me.lblFIN_MAX_COUNT.TabIndex = 659
        '
        'btnFIN_MAX_COUNT
        '
        Me.btnFIN_MAX_COUNT.BackColor = System.Drawing.Color.Gainsboro
        Me.btnFIN_MAX_COUNT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFIN_MAX_COUNT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnFIN_MAX_COUNT.ForeColor = System.Drawing.Color.Black
        Me.btnFIN_MAX_COUNT.Location = New System.Drawing.Point(818, 181)
        Me.btnFIN_MAX_COUNT.Name = "btnFIN_MAX_COUNT"
        Me.btnFIN_MAX_COUNT.Size = New System.Drawing.Size(75, 23)
        Me.btnFIN_MAX_COUNT.TabIndex = 658
        Me.btnFIN_MAX_COUNT.Text = "Postavi"
        Me.btnFIN_MAX_COUNT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFIN_MAX_COUNT.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(494, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(217, 21)
        Me.Label12.TabIndex = 657
        Me.Label12.Text = "Maksimalna količina artikala u računima:"
        '
        'cb_FIN_NO_VP_IN_MP
        '
        Me.cb_FIN_NO_VP_IN_MP.AutoSize = True
        Me.cb_FIN_NO_VP_IN_MP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_FIN_NO_VP_IN_MP.Location = New System.Drawing.Point(7, 584)
        Me.cb_FIN_NO_VP_IN_MP.Name = "cb_FIN_NO_VP_IN_MP"
        Me.cb_FIN_NO_VP_IN_MP.Size = New System.Drawing.Size(684, 17)
        Me.cb_FIN_NO_VP_IN_MP.TabIndex = 651
        Me.cb_FIN_NO_VP_IN_MP.Text = "Isključivanje izrade VP računa iz maloprodaje (Kod ponuda isto, ali ako je uključe" & _
            "n i modul prodaje tada se ova opcija kod ponuda ignorira)"
        Me.cb_FIN_NO_VP_IN_MP.UseVisualStyleBackColor = True
        '
        'cbShowPrijenosVeleprodaja
        '
        Me.cbShowPrijenosVeleprodaja.AutoSize = True
        Me.cbShowPrijenosVeleprodaja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbShowPrijenosVeleprodaja.Location = New System.Drawing.Point(7, 561)
        Me.cbShowPrijenosVeleprodaja.Name = "cbShowPrijenosVeleprodaja"
        Me.cbShowPrijenosVeleprodaja.Size = New System.Drawing.Size(428, 17)
        Me.cbShowPrijenosVeleprodaja.TabIndex = 650
        Me.cbShowPrijenosVeleprodaja.Text = "Prikaz opcije 'Prijenos u veleprodaju' u maloprodajnim računima na firmu tj. tipa" & _
            " ""-V-"""
        Me.cbShowPrijenosVeleprodaja.UseVisualStyleBackColor = True
        '
        'lblTitle7
        '
        Me.lblTitle7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle7.AutoEllipsis = True
        Me.lblTitle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle7.ForeColor = System.Drawing.Color.White
        Me.lblTitle7.Location = New System.Drawing.Point(11, 5)
        Me.lblTitle7.Name = "lblTitle7"
        Me.lblTitle7.Size = New System.Drawing.Size(980, 20)
        Me.lblTitle7.TabIndex = 648
        Me.lblTitle7.Text = "PRODAJA / MALOPRODAJA"
        Me.lblTitle7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbFIN_HAVE_CLANARINE_MALOPRODAJA
        '
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.AutoSize = True
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.Location = New System.Drawing.Point(710, 568)
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.Name = "cbFIN_HAVE_CLANARINE_MALOPRODAJA"
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.Size = New System.Drawing.Size(175, 17)
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.TabIndex = 645
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.Text = "Članske iskaznice u maloprodaji"
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.UseVisualStyleBackColor = True
        Me.cbFIN_HAVE_CLANARINE_MALOPRODAJA.Visible = False
        '
        'cbSYS_HAVE_PNP
        '
        Me.cbSYS_HAVE_PNP.AutoSize = True
        Me.cbSYS_HAVE_PNP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSYS_HAVE_PNP.Location = New System.Drawing.Point(11, 78)
        Me.cbSYS_HAVE_PNP.Name = "cbSYS_HAVE_PNP"
        Me.cbSYS_HAVE_PNP.Size = New System.Drawing.Size(240, 17)
        Me.cbSYS_HAVE_PNP.TabIndex = 644
        Me.cbSYS_HAVE_PNP.Text = "Uključenje opcije PNP -a  (porez na otrošnju)"
        Me.cbSYS_HAVE_PNP.UseVisualStyleBackColor = True
        '
        'cbAllowChangeNotFiskalBill
        '
        Me.cbAllowChangeNotFiskalBill.AutoSize = True
        Me.cbAllowChangeNotFiskalBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbAllowChangeNotFiskalBill.Location = New System.Drawing.Point(7, 515)
        Me.cbAllowChangeNotFiskalBill.Name = "cbAllowChangeNotFiskalBill"
        Me.cbAllowChangeNotFiskalBill.Size = New System.Drawing.Size(243, 17)
        Me.cbAllowChangeNotFiskalBill.TabIndex = 607
        Me.cbAllowChangeNotFiskalBill.Text = "Dozvola izmjene artikla nefiskaliziranih računa"
        Me.cbAllowChangeNotFiskalBill.UseVisualStyleBackColor = True
        '
        'cbFIN_EURO_BILL_PONUDA
        '
        Me.cbFIN_EURO_BILL_PONUDA.AutoSize = True
        Me.cbFIN_EURO_BILL_PONUDA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_EURO_BILL_PONUDA.Location = New System.Drawing.Point(11, 169)
        Me.cbFIN_EURO_BILL_PONUDA.Name = "cbFIN_EURO_BILL_PONUDA"
        Me.cbFIN_EURO_BILL_PONUDA.Size = New System.Drawing.Size(436, 17)
        Me.cbFIN_EURO_BILL_PONUDA.TabIndex = 631
        Me.cbFIN_EURO_BILL_PONUDA.Text = "Dostupnost EUR -skih ispisa vp računa i ponuda na A4  --> DODATNA OPCIJA (cjeni" & _
            "k)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbFIN_EURO_BILL_PONUDA.UseVisualStyleBackColor = True
        '
        'cbMP_MPC_CHANGE_FOR_USLUGA
        '
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.AutoSize = True
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.Location = New System.Drawing.Point(7, 492)
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.Name = "cbMP_MPC_CHANGE_FOR_USLUGA"
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.Size = New System.Drawing.Size(247, 17)
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.TabIndex = 615
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.Text = "Dozvola izmjene MPC u MP računima za usluge"
        Me.cbMP_MPC_CHANGE_FOR_USLUGA.UseVisualStyleBackColor = True
        '
        'cbSYS_HAVE_PP_MARZA
        '
        Me.cbSYS_HAVE_PP_MARZA.AutoSize = True
        Me.cbSYS_HAVE_PP_MARZA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSYS_HAVE_PP_MARZA.Location = New System.Drawing.Point(11, 146)
        Me.cbSYS_HAVE_PP_MARZA.Name = "cbSYS_HAVE_PP_MARZA"
        Me.cbSYS_HAVE_PP_MARZA.Size = New System.Drawing.Size(373, 17)
        Me.cbSYS_HAVE_PP_MARZA.TabIndex = 641
        Me.cbSYS_HAVE_PP_MARZA.Text = "Posebni porez na maržu za rabljenu robu  --> DODATNA OPCIJA (cjenik)"
        Me.cbSYS_HAVE_PP_MARZA.UseVisualStyleBackColor = True
        '
        'cbMP_REKAPITULACIJA_UTRZAKA_FOOL
        '
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.AutoSize = True
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.Location = New System.Drawing.Point(7, 538)
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.Name = "cbMP_REKAPITULACIJA_UTRZAKA_FOOL"
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.Size = New System.Drawing.Size(315, 17)
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.TabIndex = 616
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.Text = "Ispis načina plaćanja po korisnicima u 'Rekapitulacija utržaka'"
        Me.cbMP_REKAPITULACIJA_UTRZAKA_FOOL.UseVisualStyleBackColor = True
        '
        'cb_FIN_HAVE_ZADUZENJA
        '
        Me.cb_FIN_HAVE_ZADUZENJA.AutoSize = True
        Me.cb_FIN_HAVE_ZADUZENJA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_FIN_HAVE_ZADUZENJA.Location = New System.Drawing.Point(11, 123)
        Me.cb_FIN_HAVE_ZADUZENJA.Name = "cb_FIN_HAVE_ZADUZENJA"
        Me.cb_FIN_HAVE_ZADUZENJA.Size = New System.Drawing.Size(281, 17)
        Me.cb_FIN_HAVE_ZADUZENJA.TabIndex = 631
        Me.cb_FIN_HAVE_ZADUZENJA.Text = "Financije ZADUŽENJA  --> DODATNA OPCIJA (cjenik)"
        Me.cb_FIN_HAVE_ZADUZENJA.UseVisualStyleBackColor = True
        '
        'cbFIN_ALLOW_DATE_DOCUMENT_EDIT
        '
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.AutoSize = True
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.Location = New System.Drawing.Point(11, 192)
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.Name = "cbFIN_ALLOW_DATE_DOCUMENT_EDIT"
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.Size = New System.Drawing.Size(428, 17)
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.TabIndex = 625
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.Text = "Dozvola izmjene datuma računa prilikom kreiranja (ukoliko nije uključena fiskalizac" & _
            "ija)"
        Me.cbFIN_ALLOW_DATE_DOCUMENT_EDIT.UseVisualStyleBackColor = True
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(8, 403)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(968, 20)
        Me.lblTitle1.TabIndex = 622
        Me.lblTitle1.Text = "MALOPRODAJA"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_FIN_HAVE_SELLER_ORDERS
        '
        Me.cb_FIN_HAVE_SELLER_ORDERS.AutoSize = True
        Me.cb_FIN_HAVE_SELLER_ORDERS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_FIN_HAVE_SELLER_ORDERS.Location = New System.Drawing.Point(8, 469)
        Me.cb_FIN_HAVE_SELLER_ORDERS.Name = "cb_FIN_HAVE_SELLER_ORDERS"
        Me.cb_FIN_HAVE_SELLER_ORDERS.Size = New System.Drawing.Size(162, 17)
        Me.cb_FIN_HAVE_SELLER_ORDERS.TabIndex = 626
        Me.cb_FIN_HAVE_SELLER_ORDERS.Text = "Prodajni nalozi u maloprodaji"
        Me.cb_FIN_HAVE_SELLER_ORDERS.UseVisualStyleBackColor = True
        '
        'cbMALOPRODAJA_EXPLORER_BAR
        '
        Me.cbMALOPRODAJA_EXPLORER_BAR.AutoSize = True
        Me.cbMALOPRODAJA_EXPLORER_BAR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMALOPRODAJA_EXPLORER_BAR.Location = New System.Drawing.Point(8, 446)
        Me.cbMALOPRODAJA_EXPLORER_BAR.Name = "cbMALOPRODAJA_EXPLORER_BAR"
        Me.cbMALOPRODAJA_EXPLORER_BAR.Size = New System.Drawing.Size(217, 17)
        Me.cbMALOPRODAJA_EXPLORER_BAR.TabIndex = 625
        Me.cbMALOPRODAJA_EXPLORER_BAR.Text = "Maloprodaja s explorer barom sa strane"
        Me.cbMALOPRODAJA_EXPLORER_BAR.UseVisualStyleBackColor = True
        '
        'cbUSE_PN_OPTION
        '
        Me.cbUSE_PN_OPTION.AutoSize = True
        Me.cbUSE_PN_OPTION.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbUSE_PN_OPTION.Location = New System.Drawing.Point(11, 53)
        Me.cbUSE_PN_OPTION.Name = "cbUSE_PN_OPTION"
        Me.cbUSE_PN_OPTION.Size = New System.Drawing.Size(197, 17)
        Me.cbUSE_PN_OPTION.TabIndex = 622
        Me.cbUSE_PN_OPTION.Text = "Uključenje opcije povratne naknade"
        Me.cbUSE_PN_OPTION.UseVisualStyleBackColor = True
        '
        'cbUSE_PP_OPTION
        '
        Me.cbUSE_PP_OPTION.AutoSize = True
        Me.cbUSE_PP_OPTION.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbUSE_PP_OPTION.Location = New System.Drawing.Point(11, 30)
        Me.cbUSE_PP_OPTION.Name = "cbUSE_PP_OPTION"
        Me.cbUSE_PP_OPTION.Size = New System.Drawing.Size(483, 17)
        Me.cbUSE_PP_OPTION.TabIndex = 617
        Me.cbUSE_PP_OPTION.Text = "Uključenje opcije dodavanja posebnog poreza na motorna vozila --> DODATNA OPCIJA " & _
            "(cjenik)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbUSE_PP_OPTION.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.pan6)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(995, 673)
        '
        'pan6
        '
        Me.pan6.AutoScroll = True
        Me.pan6.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan6.Controls.Add(Me.btnSER_NALAZ_PATH_DEL)
        Me.pan6.Controls.Add(Me.Label43)
        Me.pan6.Controls.Add(Me.btnSER_NALAZ_PATH)
        Me.pan6.Controls.Add(Me.lblSER_NALAZ_PATH)
        Me.pan6.Controls.Add(Me.cbSER_PRINT_TITLE_NALAZ)
        Me.pan6.Controls.Add(Me.Panel2)
        Me.pan6.Controls.Add(Me.cbSER_PRINT_HEADER)
        Me.pan6.Controls.Add(Me.btnSER_STATUS_CHECK_URL)
        Me.pan6.Controls.Add(Me.lblSER_STATUS_CHECK_URL)
        Me.pan6.Controls.Add(Me.Label37)
        Me.pan6.Controls.Add(Me.GroupBox13)
        Me.pan6.Controls.Add(Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE)
        Me.pan6.Controls.Add(Me.GroupBox9)
        Me.pan6.Controls.Add(Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG)
        Me.pan6.Controls.Add(Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK)
        Me.pan6.Controls.Add(Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME)
        Me.pan6.Controls.Add(Me.GroupBox5)
        Me.pan6.Controls.Add(Me.lblTitle6)
        Me.pan6.Controls.Add(Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR)
        Me.pan6.Controls.Add(Me.cbSER_HAVE_SN_ZATVARANJA)
        Me.pan6.Controls.Add(Me.cbSER_HAVE_EVIDENCIJE)
        Me.pan6.Controls.Add(Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY)
        Me.pan6.Controls.Add(Me.cb_SER_HAVE_OPERACIJE)
        Me.pan6.Controls.Add(Me.cb_SER_USE_YEAR_IN_LABEL)
        Me.pan6.Controls.Add(Me.cb_SER_IS_REGISTRACIJA_UNIQUE)
        Me.pan6.Controls.Add(Me.cb_SER_IS_SASIJA_UNIQUE)
        Me.pan6.Controls.Add(Me.Label13)
        Me.pan6.Controls.Add(Me.cmb_MEMBERSHIP_CARD_TYPE)
        Me.pan6.Controls.Add(Me.lblTitle4)
        Me.pan6.Controls.Add(Me.lblTitle3)
        Me.pan6.Controls.Add(Me.cbSER_CAN_BILLED_NALOG_CHANGE)
        Me.pan6.Controls.Add(Me.Label21)
        Me.pan6.Controls.Add(Me.cb_MEM_HAVE_ZADUZENJA)
        Me.pan6.Controls.Add(Me.btnImageDelete)
        Me.pan6.Controls.Add(Me.btnImageADD)
        Me.pan6.Controls.Add(Me.PictureBoxMAIN)
        Me.pan6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan6.Location = New System.Drawing.Point(0, 0)
        Me.pan6.Name = "pan6"
        Me.pan6.Size = New System.Drawing.Size(995, 673)
        Me.pan6.TabIndex = 34
        '
        'btnSER_NALAZ_PATH_DEL
        '
        Me.btnSER_NALAZ_PATH_DEL.AcceptsFocus = False
        Me.btnSER_NALAZ_PATH_DEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSER_NALAZ_PATH_DEL.Appearance = Appearance7
        Me.btnSER_NALAZ_PATH_DEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSER_NALAZ_PATH_DEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ToggleButton
        Me.btnSER_NALAZ_PATH_DEL.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSER_NALAZ_PATH_DEL.HotTrackAppearance = Appearance8
        Me.btnSER_NALAZ_PATH_DEL.ImageSize = New System.Drawing.Size(12, 12)
        Me.btnSER_NALAZ_PATH_DEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSER_NALAZ_PATH_DEL.Location = New System.Drawing.Point(908, 359)
        Me.btnSER_NALAZ_PATH_DEL.Name = "btnSER_NALAZ_PATH_DEL"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSER_NALAZ_PATH_DEL.PressedAppearance = Appearance9
        Me.btnSER_NALAZ_PATH_DEL.Size = New System.Drawing.Size(30, 23)
        Me.btnSER_NALAZ_PATH_DEL.TabIndex = 711
        Me.btnSER_NALAZ_PATH_DEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSER_NALAZ_PATH_DEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label43.Location = New System.Drawing.Point(457, 368)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(119, 40)
        Me.Label43.TabIndex = 708
        Me.Label43.Text = "Staza ""Specijalistički nalazi"":"
        '
        'btnSER_NALAZ_PATH
        '
        Me.btnSER_NALAZ_PATH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance10.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSER_NALAZ_PATH.Appearance = Appearance10
        Me.btnSER_NALAZ_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSER_NALAZ_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ToggleButton
        Me.btnSER_NALAZ_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSER_NALAZ_PATH.HotTrackAppearance = Appearance11
        Me.btnSER_NALAZ_PATH.Location = New System.Drawing.Point(847, 362)
        Me.btnSER_NALAZ_PATH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSER_NALAZ_PATH.Name = "btnSER_NALAZ_PATH"
        Me.btnSER_NALAZ_PATH.Size = New System.Drawing.Size(30, 23)
        Me.btnSER_NALAZ_PATH.TabIndex = 710
        Me.btnSER_NALAZ_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSER_NALAZ_PATH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSER_NALAZ_PATH
        '
        Me.lblSER_NALAZ_PATH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSER_NALAZ_PATH.Appearance = Appearance12
        Me.lblSER_NALAZ_PATH.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSER_NALAZ_PATH.Location = New System.Drawing.Point(582, 362)
        Me.lblSER_NALAZ_PATH.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSER_NALAZ_PATH.Name = "lblSER_NALAZ_PATH"
        Me.lblSER_NALAZ_PATH.Size = New System.Drawing.Size(258, 23)
        Me.lblSER_NALAZ_PATH.TabIndex = 709
        '
        'cbSER_PRINT_TITLE_NALAZ
        '
        Me.cbSER_PRINT_TITLE_NALAZ.AutoSize = True
        Me.cbSER_PRINT_TITLE_NALAZ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_PRINT_TITLE_NALAZ.Location = New System.Drawing.Point(460, 283)
        Me.cbSER_PRINT_TITLE_NALAZ.Name = "cbSER_PRINT_TITLE_NALAZ"
        Me.cbSER_PRINT_TITLE_NALAZ.Size = New System.Drawing.Size(197, 17)
        Me.cbSER_PRINT_TITLE_NALAZ.TabIndex = 662
        Me.cbSER_PRINT_TITLE_NALAZ.Text = "Ispis ""NALAZ"" u predlošku za nalaze"
        Me.cbSER_PRINT_TITLE_NALAZ.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT)
        Me.Panel2.Controls.Add(Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT)
        Me.Panel2.Location = New System.Drawing.Point(461, 303)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(476, 49)
        Me.Panel2.TabIndex = 661
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label41.Location = New System.Drawing.Point(3, 11)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(139, 21)
        Me.Label41.TabIndex = 658
        Me.Label41.Text = "Tekst u zaglavlju anamneze"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSER_NALAZ_ANAMNEZA_HEADER_TEXT
        '
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.AutoEllipsis = True
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.ForeColor = System.Drawing.Color.Black
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.Location = New System.Drawing.Point(148, 6)
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.Name = "lblSER_NALAZ_ANAMNEZA_HEADER_TEXT"
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.Size = New System.Drawing.Size(232, 33)
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.TabIndex = 657
        Me.lblSER_NALAZ_ANAMNEZA_HEADER_TEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSER_NALAZ_ANAMNEZA_HEADER_TEXT
        '
        Appearance13.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Appearance = Appearance13
    End Sub

End Class
