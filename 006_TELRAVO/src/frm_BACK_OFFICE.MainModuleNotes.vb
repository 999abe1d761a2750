Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports DRATATO.UI.ASSISTANTS
Imports DRATATO.UI.ASSISTANTS.Delegates
Imports DRATATO.UI.ASSISTANTS.RibbonHelpers
Imports ELTAREN
Imports GALTAREN
Imports SOLROMEX
Imports DRATATO
Imports ELTAREN.MODULES.Karticar.Helpers
Imports ELTAREN.MODULES.Servis_legacy.Helpers
Imports System.Math
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms

Partial Public Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

#Region " Objects "

    '###############################################################################
    '******************** MAIN MODULES ************************************
    'MODUL REZERVACIJA SOBA
    'MODUL CRM
    'MODUL PUTNI NALOZI
    'MODUL KAMPANJE
    'MODUL BAZE
    'MODUL PRODAJA
    'MODUL PROJEKTNI MODUL
    'MODUL SERVIS
    'MODUL SERVIS AUTO
    'MODUL FRIZERI
    'MODUL POS maloprodaja
#End Region

#Region " Ostale Modul Forme "
#End Region

End Class
