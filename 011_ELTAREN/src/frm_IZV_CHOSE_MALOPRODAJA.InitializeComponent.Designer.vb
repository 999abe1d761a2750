Partial Class frm_IZV_CHOSE_MALOPRODAJA
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.GroupBox5 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox5"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuniPoKorisnicima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoKorisnicima", .Text = "RacuniPoKorisnicima", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuniPoNacPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanja", .Text = "RacuniPoNacPlacanja", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnZapisnik_o_PromjeniCijena = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnZapisnik_o_PromjeniCijena", .Text = "Zapisnik o PromjeniCijena", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKnjigaPopisa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigaPopisa", .Text = "KnjigaPopisa", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaPologa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPologa", .Text = "ListaPologa", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDnevniBlagajnickiIzvjestaj = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDnevniBlagajnickiIzvjestaj", .Text = "DnevniBlagajnickiIzvjestaj", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrintEtikete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintEtikete", .Text = "PrintEtikete", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapUtrzak = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapUtrzak", .Text = "RekapUtrzak", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnUnsignedBills = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnUnsignedBills", .Text = "UnsignedBills", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtNeuskl = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtNeuskl", .Text = "ArtNeuskl", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btbRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btbRUC", .Text = "btbRUC", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekap_R1 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekap_R1", .Text = "Rekap R1", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKnjigaPrometa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigaPrometa", .Text = "KnjigaPrometa", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacijaPoArtiklimaPP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoArtiklimaPP", .Text = "RekapitulacijaPoArtiklimaPP", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProdajaPoDanima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoDanima", .Text = "ProdajaPoDanima", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacijaPoGrupamaArtikala = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoGrupamaArtikala", .Text = "RekapitulacijaPoGrupamaArtikala", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton() With {.Name = "UltraButton2", .Text = "UltraButton2", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListKupaca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKupaca", .Text = "ListKupaca", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapAvansa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapAvansa", .Text = "RekapAvansa", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuniPoNacPlacanjaByDay = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanjaByDay", .Text = "RacuniPoNacPlacanjaByDay", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKarticaKupca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKarticaKupca", .Text = "KarticaKupca", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnIOS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIOS", .Text = "IOS", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProdajaPoMjesecima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoMjesecima", .Text = "ProdajaPoMjesecima", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnZaduzenja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnZaduzenja", .Text = "Zaduzenja", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnBillClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnBillClose", .Text = "BillClose", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton() With {.Name = "UltraButton1", .Text = "UltraButton1", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDnevnaPromjenaCijena = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDnevnaPromjenaCijena", .Text = "DnevnaPromjenaCijena", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtikliCjenik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtikliCjenik", .Text = "ArtikliCjenik", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapUvoznik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapUvoznik", .Text = "RekapUvoznik", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtiklRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuni", .Text = "ArtiklRacuni", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKnjigaPopisaGroupDoc = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigaPopisaGroupDoc", .Text = "KnjigaPopisaGroupDoc", .Location = New System.Drawing.Point(438, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtiklRacuniUlazni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuniUlazni", .Text = "ArtiklRacuniUlazni", .Location = New System.Drawing.Point(546, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnRacuniPoKorisnicima, Me.btnRacuniPoNacPlacanja, Me.btnZapisnik_o_PromjeniCijena, Me.btnKnjigaPopisa, Me.btnListaPologa, Me.btnDnevniBlagajnickiIzvjestaj, Me.btnPrintEtikete})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRekapUtrzak, Me.btnUnsignedBills, Me.btnArtNeuskl, Me.btbRUC, Me.btnRekap_R1, Me.btnKnjigaPrometa, Me.btnRekapitulacijaPoArtiklimaPP, Me.btnProdajaPoDanima})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRekapitulacijaPoGrupamaArtikala, Me.UltraButton2, Me.btnListKupaca, Me.btnRekapAvansa, Me.btnRacuniPoNacPlacanjaByDay, Me.btnKarticaKupca, Me.btnIOS, Me.btnProdajaPoMjesecima})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnZaduzenja, Me.btnBillClose, Me.UltraButton1, Me.btnDnevnaPromjenaCijena, Me.btnArtikliCjenik, Me.btnRekapUvoznik, Me.btnArtiklRacuni, Me.btnKnjigaPopisaGroupDoc})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnArtiklRacuniUlazni})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan2, Me.GroupBox5, Me.GroupBox1})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 104)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_CHOSE_MALOPRODAJA"
    End Sub

End Class
