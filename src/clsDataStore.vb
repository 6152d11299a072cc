' The program's data layer: SQL Server through System.Data.SqlClient, with the connection settings of the INI file
' ([SqlServer] Server, DatabaseName, UserID, encrypted Password) read through modConnection.
Imports System.Data.SqlClient
Imports System.IO

Public Class clsDataStore

    Public Class Access

        ''' <summary>Extra trace text for error logs: the last statement that failed.</summary>
        Public Shared stkTrace As String = ""

        ''' <summary>Connection string built as frmWelcome builds it.</summary>
        Private Shared Function wf_ConnectionString() As String
            Return "Persist Security Info = False;User ID = " & wf_ReadINI_SQLUserID() _
                   & ";password = " & wf_ReadINI_SQLPassword() _
                   & ";Initial Catalog = " & wf_ReadINI_SQLDBName() _
                   & ";Data Source = " & wf_ReadINI_SQLServer()
        End Function

        Private Shared Function wf_OpenConnection() As SqlConnection
            Dim lo_Conn As New SqlConnection(wf_ConnectionString())
            lo_Conn.Open()
            Return lo_Conn
        End Function

        Private Shared Sub wp_Remember(ByVal ps_SQL As String)
            stkTrace = Environment.NewLine & "SQL: " & ps_SQL
        End Sub

        ''' <summary>Runs the statement (with its parameters, if any) and returns its first result set (an empty table when there is none).</summary>
        Public Shared Function FillStatement(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As DataTable
            Dim lo_Table As New DataTable
            wp_Fill(ps_SQL, lo_Table, po_Params)
            Return lo_Table
        End Function

        ''' <summary>Fills the caller's table with the statement's result.</summary>
        Public Shared Sub FillStatement(ByVal ps_SQL As String, ByVal po_Table As DataTable)
            wp_Fill(ps_SQL, po_Table, Nothing)
        End Sub

        Private Shared Sub wp_Fill(ByVal ps_SQL As String, ByVal po_Table As DataTable, ByVal po_Params As SqlParameter())
            Try
                Using lo_Conn As SqlConnection = wf_OpenConnection()
                    Using lo_Adapter As New SqlDataAdapter(wf_Command(ps_SQL, lo_Conn, Nothing, po_Params))
                        lo_Adapter.Fill(po_Table)
                    End Using
                End Using
            Catch
                wp_Remember(ps_SQL)
                Throw
            End Try
        End Sub

        Public Shared Sub FillStatement_Temp(ByVal ps_SQL As String, ByVal po_Table As DataTable)
            FillStatement(ps_SQL, po_Table)
        End Sub

        ''' <summary>First column of the first row; SQL NULL comes back as DBNull.Value, no row as Nothing.</summary>
        Public Shared Function GetSingleValue(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Object
            Try
                Using lo_Conn As SqlConnection = wf_OpenConnection()
                    Using lo_Cmd As SqlCommand = wf_Command(ps_SQL, lo_Conn, Nothing, po_Params)
                        Return lo_Cmd.ExecuteScalar()
                    End Using
                End Using
            Catch
                wp_Remember(ps_SQL)
                Throw
            End Try
        End Function

        ''' <summary>Runs an INSERT and returns the identity of the new row (0 when none).</summary>
        Public Shared Function InsertStatement(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Long
            Try
                Using lo_Conn As SqlConnection = wf_OpenConnection()
                    Return wf_Insert(ps_SQL, lo_Conn, Nothing, po_Params)
                End Using
            Catch
                wp_Remember(ps_SQL)
                Throw
            End Try
        End Function

        ''' <summary>Runs any non-query; returns the rows affected.</summary>
        Public Shared Function UpdateStatement(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Integer
            Try
                Using lo_Conn As SqlConnection = wf_OpenConnection()
                    Using lo_Cmd As SqlCommand = wf_Command(ps_SQL, lo_Conn, Nothing, po_Params)
                        Return lo_Cmd.ExecuteNonQuery()
                    End Using
                End Using
            Catch
                wp_Remember(ps_SQL)
                Throw
            End Try
        End Function

        Public Shared Function DeleteStatement(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Integer
            Return UpdateStatement(ps_SQL, po_Params)
        End Function

        ''' <summary>True only when every COUNT query in the collection returns 0.</summary>
        Public Shared Function CanDeleteStatements(ByVal po_Statements As Microsoft.VisualBasic.Collection) As Boolean
            For Each lo_SQL As Object In po_Statements
                Dim lo_Value As Object = GetSingleValue(CStr(lo_SQL))
                If lo_Value IsNot Nothing AndAlso Not IsDBNull(lo_Value) AndAlso CLng(lo_Value) <> 0 Then Return False
            Next
            Return True
        End Function

        ''' <summary>Appends the error to ErrorLog.txt in the program folder.</summary>
        Public Shared Sub LogErrors(ByVal ps_Message As String, ByVal ps_StackLine As String, ByVal ps_StackTrace As String)
            Try
                File.AppendAllText(Path.Combine(sl_ApplicationPath, "ErrorLog.txt"),
                                   Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & ps_Message & Environment.NewLine &
                                   ps_StackLine & Environment.NewLine & ps_StackTrace & Environment.NewLine & Environment.NewLine)
            Catch
                ' Logging must never raise an error of its own.
            End Try
        End Sub

        Private Shared Function wf_Command(ByVal ps_SQL As String, ByVal po_Conn As SqlConnection, ByVal po_Tran As SqlTransaction, ByVal po_Params As SqlParameter()) As SqlCommand
            Dim lo_Cmd As New SqlCommand(ps_SQL, po_Conn, po_Tran)
            ' Copies, so that the caller's parameters can be passed again to another statement.
            If po_Params IsNot Nothing Then
                For Each lo_Param As SqlParameter In po_Params
                    lo_Cmd.Parameters.Add(CType(CType(lo_Param, ICloneable).Clone(), SqlParameter))
                Next
            End If
            Return lo_Cmd
        End Function

        Private Shared Function wf_Insert(ByVal ps_SQL As String, ByVal po_Conn As SqlConnection, ByVal po_Tran As SqlTransaction, ByVal po_Params As SqlParameter()) As Long
            Using lo_Cmd As SqlCommand = wf_Command(ps_SQL & "; SELECT SCOPE_IDENTITY()", po_Conn, po_Tran, po_Params)
                Dim lo_Value As Object = lo_Cmd.ExecuteScalar()
                If lo_Value Is Nothing OrElse IsDBNull(lo_Value) Then Return 0
                Return CLng(lo_Value)
            End Using
        End Function

        ''' <summary>
        ''' One connection and transaction at a time: BeginTransaction opens them, Commit/Rollback close them.
        ''' Statements run while no transaction is open run on their own and commit at once.
        ''' </summary>
        Public Class Transaction

            Private wo_Conn As SqlConnection
            Private wo_Tran As SqlTransaction

            Public Sub BeginTransaction()
                wp_Begin(wf_ConnectionString())
            End Sub

            ''' <summary>
            ''' Begins on a connection made from the values typed on the database-setting screen (frmCreateDatabase), which
            ''' are not in the INI yet; the values may also be passed.
            ''' </summary>
            Public Sub BeginTransaction_SQL_Temp(Optional ByVal ps_Server As String = Nothing, Optional ByVal ps_DBName As String = Nothing,
                                                 Optional ByVal ps_UserID As String = Nothing, Optional ByVal ps_Password As String = Nothing)
                If ps_Server Is Nothing Then
                    For Each lo_Form As Form In Application.OpenForms
                        If lo_Form.Name = "frmCreateDatabase" OrElse TypeName(lo_Form) = "frmCreateDatabase" Then
                            ps_Server = wf_ControlText(lo_Form, "txtServer")
                            ps_DBName = wf_ControlText(lo_Form, "txtdbname")
                            ps_UserID = wf_ControlText(lo_Form, "txtuserid")
                            ps_Password = wf_ControlText(lo_Form, "txtpwd")
                            Exit For
                        End If
                    Next
                End If
                If ps_Server Is Nothing Then Throw New InvalidOperationException("No database settings were given.")
                Dim lo_Builder As New SqlConnectionStringBuilder
                lo_Builder.PersistSecurityInfo = False
                lo_Builder.DataSource = ps_Server
                lo_Builder.InitialCatalog = ps_DBName
                lo_Builder.UserID = ps_UserID
                lo_Builder.Password = ps_Password
                wp_Begin(lo_Builder.ConnectionString)
            End Sub

            Private Shared Function wf_ControlText(ByVal po_Form As Form, ByVal ps_Name As String) As String
                Dim lo_Found As Control() = po_Form.Controls.Find(ps_Name, True)
                If lo_Found.Length = 0 Then Return ""
                Return lo_Found(0).Text
            End Function

            Private Sub wp_Begin(ByVal ps_ConnectionString As String)
                wp_Close()
                wo_Conn = New SqlConnection(ps_ConnectionString)
                wo_Conn.Open()
                wo_Tran = wo_Conn.BeginTransaction()
            End Sub

            Public Sub CommitTransaction()
                Try
                    If wo_Tran IsNot Nothing Then wo_Tran.Commit()
                Finally
                    wp_Close()
                End Try
            End Sub

            ''' <summary>Safe to call when nothing was begun or the transaction is already over.</summary>
            Public Sub RollbackTransaction()
                Try
                    If wo_Tran IsNot Nothing AndAlso wo_Tran.Connection IsNot Nothing Then wo_Tran.Rollback()
                Catch
                    ' The server may already have ended the transaction.
                End Try
                wp_Close()
            End Sub

            Private Sub wp_Close()
                If wo_Tran IsNot Nothing Then wo_Tran.Dispose()
                If wo_Conn IsNot Nothing Then wo_Conn.Dispose()
                wo_Tran = Nothing
                wo_Conn = Nothing
            End Sub

            Public Function InsertStatement(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Long
                If wo_Tran Is Nothing Then Return Access.InsertStatement(ps_SQL, po_Params)
                Try
                    Return wf_Insert(ps_SQL, wo_Conn, wo_Tran, po_Params)
                Catch
                    wp_Remember(ps_SQL)
                    Throw
                End Try
            End Function

            Public Function UpdateStatement(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Integer
                If wo_Tran Is Nothing Then Return Access.UpdateStatement(ps_SQL, po_Params)
                Try
                    Using lo_Cmd As SqlCommand = wf_Command(ps_SQL, wo_Conn, wo_Tran, po_Params)
                        lo_Cmd.CommandTimeout = 0
                        Return lo_Cmd.ExecuteNonQuery()
                    End Using
                Catch
                    wp_Remember(ps_SQL)
                    Throw
                End Try
            End Function

            Public Function DeleteStatement(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Integer
                Return UpdateStatement(ps_SQL, po_Params)
            End Function

            Public Function GetSingleValue(ByVal ps_SQL As String, Optional ByVal po_Params As SqlParameter() = Nothing) As Object
                If wo_Tran Is Nothing Then Return Access.GetSingleValue(ps_SQL, po_Params)
                Try
                    Using lo_Cmd As SqlCommand = wf_Command(ps_SQL, wo_Conn, wo_Tran, po_Params)
                        Return lo_Cmd.ExecuteScalar()
                    End Using
                Catch
                    wp_Remember(ps_SQL)
                    Throw
                End Try
            End Function

            ''' <summary>Runs a statement on the transaction begun by BeginTransaction_SQL_Temp.</summary>
            Public Sub UpdateStatement_SQL_Temp(ByVal ps_SQL As String)
                If wo_Tran Is Nothing Then Throw New InvalidOperationException("BeginTransaction_SQL_Temp was not called.")
                UpdateStatement(ps_SQL)
            End Sub

        End Class

    End Class

End Class
