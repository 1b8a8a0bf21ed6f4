Namespace Passwordstate
    Public Class Common
        ''' <summary>
        ''' Ends a request that has no signed-in user with a redirect to the sign-in page, which
        ''' returns to path.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(ByVal path As String)
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserID") Is Nothing Then
                context.Response.Redirect("/logon.aspx?ReturnUrl=" & HttpUtility.UrlEncode(path))
            End If
        End Sub

        ''' <summary>The site's styling from the CSSStyling setting, as a style element.</summary>
        Public Shared Function ReturnCSSStyling() As String
            Dim styling As String = ConfigurationManager.AppSettings("CSSStyling")
            If String.IsNullOrEmpty(styling) Then Return ""
            Return "<style type=""text/css"">" & styling & "</style>"
        End Function

        ''' <summary>
        ''' The signed-in user's import errors, oldest first, of the named tables; an empty array
        ''' keeps every table.
        ''' </summary>
        Public Shared Function QueryImportErrors(ByVal tables As String()) As DataTable
            Using command As DbCommand = CreateCommand("SELECT ImportDate, ImportTable, Description FROM ImportErrors WHERE UserID = @UserID"), connection As DbConnection = command.Connection
                If tables.Length > 0 Then
                    Dim names As New List(Of String)
                    For i As Integer = 0 To tables.Length - 1
                        names.Add("@Table" & i)
                        AddParameter(command, "@Table" & i, tables(i))
                    Next
                    command.CommandText &= " AND ImportTable IN (" & String.Join(", ", names) & ")"
                End If
                command.CommandText &= " ORDER BY ImportDate"
                Dim errors As New DataTable()
                Using reader As DbDataReader = command.ExecuteReader()
                    errors.Load(reader)
                End Using
                Return errors
            End Using
        End Function

        ''' <summary>
        ''' A command on an open connection to the site's database, with the signed-in user as
        ''' @UserID. The caller closes the connection.
        ''' </summary>
        Friend Shared Function CreateCommand(ByVal sql As String) As DbCommand
            Dim settings As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Database")
            Dim connection As DbConnection = DbProviderFactories.GetFactory(settings.ProviderName).CreateConnection()
            connection.ConnectionString = settings.ConnectionString
            connection.Open()
            Dim command As DbCommand = connection.CreateCommand()
            command.CommandText = sql
            AddParameter(command, "@UserID", HttpContext.Current.Session("UserID"))
            Return command
        End Function

        Friend Shared Sub AddParameter(ByVal command As DbCommand, ByVal name As String, ByVal value As Object)
            Dim parameter As DbParameter = command.CreateParameter()
            parameter.ParameterName = name
            parameter.Value = If(value, DBNull.Value)
            command.Parameters.Add(parameter)
        End Sub
    End Class
End Namespace
