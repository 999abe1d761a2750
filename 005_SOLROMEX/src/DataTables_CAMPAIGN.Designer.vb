Partial Class DataTables_CAMP
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dt_CampaignItemsDataTable
        Inherits Global.System.Data.DataTable
        
        Private columncampaign_key As Global.System.Data.DataColumn
        
        Private columnparent_ID As Global.System.Data.DataColumn
        
        Private columnEntry_Type As Global.System.Data.DataColumn
        
        Private columnCODE As Global.System.Data.DataColumn
        
        Private columnCODE_Name As Global.System.Data.DataColumn
        
        Private columnCODE_ID As Global.System.Data.DataColumn
        
        Private columnCODE_ARTIKL As Global.System.Data.DataColumn
        
        Private columnPercent As Global.System.Data.DataColumn
        
        Private columnValue As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Private columnCreatedBy As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
    End Class
    
End Class
