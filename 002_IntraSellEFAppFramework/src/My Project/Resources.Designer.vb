Namespace My.Resources

    ''' <summary>The demo's resources: the connection to the local database.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Friend ReadOnly Property intrasell_daten_2_ConnectionString() As String
            Get
                Return "server=localhost;user id=intrasell;password=intrasell;database=intrasell_daten_2"
            End Get
        End Property
    End Module
End Namespace
