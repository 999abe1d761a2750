''' <summary>
''' Warehouse (RM) names shared by the warehouse screens: the kinds of warehouse list that
''' frm_RM_SkladisteLista is opened for (1 wholesale, 2 retail, 3 all, 4 material).
''' </summary>
Public Module mod_Global_RM

    Public Enum G_SKLADISTE
        ''' <summary>Retail warehouses, where packaging is kept with the goods.</summary>
        TIP_MP_I_AMBALAZA = 2
    End Enum

    Public Enum FormState
        ''' <summary>Choose any warehouse.</summary>
        ChooseMode = 3
    End Enum

End Module
