''' <summary>
''' Values shared by the calls to Pohoda.
''' </summary>
Public Class Konstanty

    ''' <summary>
    ''' Where Pohoda is and how to log in to it: the folder of Pohoda.exe, the IČO of the
    ''' accounting unit, its database, the user and the password.
    ''' </summary>
    Public Class RowPohoda
        Public pathPohoda As String
        Public ico As String
        Public database As String
        Public user As String
        Public password As String

        Public Sub New(pathPohoda As String, ico As String, database As String, user As String, password As String)
            Me.pathPohoda = pathPohoda
            Me.ico = ico
            Me.database = database
            Me.user = user
            Me.password = password
        End Sub
    End Class

End Class
