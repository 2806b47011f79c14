Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices.Marshal

Module DatabaseConnector

    'Database resources
    Private ReadOnly dbPath As String = Application.StartupPath + "\Resources\RecentFiles.mdb"
    Private ReadOnly conString As String = "Provider=Microsoft.Jet.Oledb.4.0; data source = " + dbPath
    ''' <summary>
    ''' One connection is shared by every method here; each opens it when closed and closes it
    ''' before returning.
    ''' </summary>
    Private ReadOnly connection As New OleDbConnection(conString)

    'Read from database 
    Private query As String

    'Method to Delete Recent File from database
    Sub DeleteRecentFile(ByVal deleteFilePath As String)

        Try

            If connection.State = ConnectionState.Closed Then
                connection.Open() ' Open Connection to Database
            End If

            query = "DELETE FROM RecentFiles WHERE FilePath = ?"

            Dim reader As OleDbDataReader
            Dim command As OleDbCommand
            command = New OleDbCommand(query, connection)
            ' OLE DB binds parameters by position, so the name is ignored; Nothing is sent as an
            ' empty string.
            command.Parameters.AddWithValue("@FilePath", If(deleteFilePath, ""))

            reader = command.ExecuteReader()

        Catch ex As Exception
            ' The exception is not rethrown, so callers cannot tell a failed delete from a
            ' successful one.
            Errors.DbError(Err)
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try

        ' The connection is closed after success too, so the next call reopens it.
        If connection.State = ConnectionState.Open Then
            connection.Close()
        End If
    End Sub

    'Method to read JRJstring to add Label
    Function ReadJRJStringFromDb(ByVal PrimaryKey As String)
        query = "SELECT JRJString FROM RecentFiles WHERE FilePath = ?"

        Dim JRJvalue As String = ""

        Try

            ' A read happens only when the shared connection starts closed; otherwise the empty
            ' default is returned.
            If connection.State = ConnectionState.Closed Then
                'Open Connection to Database
                ' Creating a command object to read the file
                Dim command As New OleDbCommand(query, connection)
                command.Parameters.AddWithValue("@FilePath", If(PrimaryKey, ""))

                connection.Open()

                ' Creating a data reader to read the data from the database
                Dim reader As OleDbDataReader = command.ExecuteReader()

                ' Read value from database
                reader.Read()

                ' With no matching row, Item throws and the catch returns an empty string.
                JRJvalue = reader.Item(0).ToString()

                ' Close the data reader
                reader.Close()
            End If

        Catch ex As Exception
            Errors.DbError(Err)
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
            JRJvalue = ""
        End Try

        If connection.State = ConnectionState.Open Then connection.Close()

        Return JRJvalue

    End Function

    'Generic method for running a database query
    Sub RunDbQuery(ByVal query As String)
        Try

            If connection.State = ConnectionState.Closed Then
                connection.Open() ' Open Connection to Database
            End If

            Dim command = New OleDbCommand(query, connection)
            command.ExecuteNonQuery()
            command.Dispose()
        Catch ex As Exception
            Errors.DbError(Err)
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If

        End Try

        If connection.State = ConnectionState.Open Then
            connection.Close()
        End If
    End Sub

End Module
