Namespace Passwordstate
    Public Class GridSetting
        ''' <summary>
        ''' Gives grid the page size that the signed-in user saved for gridName at
        ''' screenResolution; without a saved row the grid keeps its own.
        ''' </summary>
        Public Shared Sub LoadGridSettings(ByVal gridName As String, ByVal screenResolution As String, ByVal grid As RadGrid)
            Using command As DbCommand = Common.CreateCommand("SELECT PageSize FROM GridSettings WHERE UserID = @UserID AND GridName = @GridName AND ScreenResolution = @ScreenResolution"), connection As DbConnection = command.Connection
                Common.AddParameter(command, "@GridName", gridName)
                Common.AddParameter(command, "@ScreenResolution", screenResolution)
                Dim pageSize As Object = command.ExecuteScalar()
                If pageSize IsNot Nothing Then grid.PageSize = CInt(pageSize)
            End Using
        End Sub
    End Class
End Namespace
