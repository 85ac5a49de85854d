Partial Public Class pendingPlaces
    
    '''<summary>
    '''gvPlaces control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents gvPlaces As Global.System.Web.UI.WebControls.GridView
    
    '''<summary>
    '''sdsPlaces control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents sdsPlaces As Global.System.Web.UI.WebControls.SqlDataSource
    
    '''<summary>
    '''sdsSelectForUpdate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents sdsSelectForUpdate As Global.System.Web.UI.WebControls.SqlDataSource
End Class
