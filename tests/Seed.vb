''' <summary>Accounts of the seed (src/App_Data/allevel.sql) and of the test data (data.sql).</summary>
Public Module Seed
    Public Const AdminPhone As String = "07500000001"
    Public Const AdminPass As String = "admin123"
    Public Const UserPhone As String = "07500000002"
    Public Const UserPass As String = "user123"
    ''' <summary>A phone number whose place the test database refuses to store.</summary>
    Public Const RefusedPlacePhone As String = "07790000009"
End Module
