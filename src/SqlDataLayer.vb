Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.SqlDataLayer

    ''' <summary>
    ''' Runs SQL against the PostgreSQL database of the "CAS" connection string in web.config.
    ''' </summary>
    Public Class DataAccess
        ''' <summary>
        ''' The connection string is read from configuration on each access, and GetDataTable and
        ''' Execute each open a new connection with it. If web.config has no "CAS" entry,
        ''' ConnectionStrings returns Nothing and this getter throws NullReferenceException.
        ''' </summary>
        Private Shared ReadOnly Property ConnectionString As String
            Get
                Return ConfigurationManager.ConnectionStrings("CAS").ConnectionString
            End Get
        End Property

        Public Shared Function GetDataTable(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            ' The connection is never opened here. Fill opens the closed connection and closes it
            ' again afterwards, and Using disposes the adapter, command and connection even when
            ' Fill throws.
            Using con As New NpgsqlConnection(ConnectionString), cmd As New NpgsqlCommand(sql, con), adapter As New NpgsqlDataAdapter(cmd)
                ' Npgsql binds parameters by name, so "user" fills @user whatever the order of the
                ' arguments. With no parameters, the ParamArray is an empty array and AddRange
                ' adds nothing.
                cmd.Parameters.AddRange(parameters)
                Dim dt As New DataTable
                ' A query that matches nothing still yields an empty table with its columns, never
                ' Nothing. GetUserRightsByUniqueid relies on this when it checks Rows.Count.
                adapter.Fill(dt)
                Return dt
            End Using
        End Function

        ''' <summary>Returns the number of rows that the statement changed.</summary>
        Public Shared Function Execute(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As Integer
            Using con As New NpgsqlConnection(ConnectionString), cmd As New NpgsqlCommand(sql, con)
                cmd.Parameters.AddRange(parameters)
                ' Unlike GetDataTable, this must open the connection itself, because
                ' ExecuteNonQuery needs an open connection.
                con.Open()
                ' The row count goes back to OpeningCashDAL, which compares it with 1. An UPDATE
                ' whose slno matches no row returns 0, so the method reports False.
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class UserProfileDAL
        ''' <summary>
        ''' The user's rights on that module's screen within that HoCode; no rights row gives none.
        ''' </summary>
        Public Function GetUserRightsByUniqueid(ByVal userCode As String, ByVal moduleName As String, ByVal screen As String, ByVal hoCode As String) As UserRightsDto
            ' All three rights start False, so an unknown user, module, screen or HoCode gets no
            ' rights at all.
            Dim rights As New UserRightsDto
            Dim dt As DataTable = DataAccess.GetDataTable(
                "SELECT can_add, can_edit, can_delete FROM user_rights WHERE usc_code = @user AND module = @module AND screen = @screen AND ho_code = @ho",
                New NpgsqlParameter("user", userCode), New NpgsqlParameter("module", moduleName),
                New NpgsqlParameter("screen", screen), New NpgsqlParameter("ho", hoCode))
            ' Only the first returned row is read; any further matching rows are ignored.
            If dt.Rows.Count > 0 Then
                rights.Add = CBool(dt.Rows(0)("can_add"))
                rights.Edit = CBool(dt.Rows(0)("can_edit"))
                rights.Delete = CBool(dt.Rows(0)("can_delete"))
            End If
            Return rights
        End Function
    End Class

    ''' <summary>
    ''' The opening cash entries. OPC_CANCEL is "C" for a cancelled entry and "N" for a live one.
    ''' </summary>
    Public Class OpeningCashDAL
        Public Function FetchFullIPCash() As DataTable
            ' This lists every entry, cancelled ones included, in op_slno order. The inner join
            ' leaves out any entry whose usc_code has no row in users.
            Return DataAccess.GetDataTable(
                "SELECT o.op_slno, o.opd_date, o.opn_amount, u.usc_name, o.opc_cancel FROM opening_cash o JOIN users u ON u.usc_code = o.usc_code ORDER BY o.op_slno")
        End Function

        Public Function ValidateFullIPCash(ByVal opDate As Date, ByVal userCode As String) As DataTable
            ' opd_date is sent as a Date, so the time part of opDate plays no part. Rows whose
            ' opc_cancel is 'C' are excluded, and so are rows where it is NULL, because NULL <>
            ' 'C' is not true. Once an entry is cancelled, the same user and date can be saved
            ' again.
            Return DataAccess.GetDataTable(
                "SELECT op_slno FROM opening_cash WHERE opd_date = @date AND usc_code = @user AND opc_cancel <> 'C'",
                New NpgsqlParameter("date", NpgsqlTypes.NpgsqlDbType.Date) With {.Value = opDate}, New NpgsqlParameter("user", userCode))
        End Function

        ''' <summary>
        ''' op_slno and opc_cancel are not listed, so their values come from the table's defaults.
        ''' The tests read back "N" for a new entry. The result is True only when exactly one row
        ''' was inserted.
        ''' </summary>
        Public Function SaveOpeningCash(ByVal amount As Double, ByVal userCode As String, ByVal opDate As Date, ByVal ipCounter As String, ByVal hoCode As String) As Boolean
            Return DataAccess.Execute(
                "INSERT INTO opening_cash (opd_date, opn_amount, usc_code, ip_counter, ho_code) VALUES (@date, @amount, @user, @counter, @ho)",
                New NpgsqlParameter("date", NpgsqlTypes.NpgsqlDbType.Date) With {.Value = opDate}, New NpgsqlParameter("amount", amount),
                New NpgsqlParameter("user", userCode), New NpgsqlParameter("counter", ipCounter), New NpgsqlParameter("ho", hoCode)) = 1
        End Function

        Public Function UpdateOpeningCash(ByVal amount As Double, ByVal slno As String, ByVal opDate As Date) As Boolean
            ' op_slno is compared as text, so slno must equal its text form exactly; an empty slno
            ' matches no row and the method returns False. The row's opc_cancel is not examined
            ' here.
            Return DataAccess.Execute(
                "UPDATE opening_cash SET opn_amount = @amount, opd_date = @date WHERE CAST(op_slno AS text) = @slno",
                New NpgsqlParameter("amount", amount), New NpgsqlParameter("date", NpgsqlTypes.NpgsqlDbType.Date) With {.Value = opDate},
                New NpgsqlParameter("slno", slno)) = 1
        End Function

        ''' <summary>
        ''' This is a soft delete: the row stays in FetchFullIPCash with 'C' and drops out of
        ''' ValidateFullIPCash. Cancelling an entry that is already cancelled still changes one row
        ''' and returns True.
        ''' </summary>
        Public Function CancelOpeningCash(ByVal slno As String) As Boolean
            Return DataAccess.Execute("UPDATE opening_cash SET opc_cancel = 'C' WHERE CAST(op_slno AS text) = @slno",
                New NpgsqlParameter("slno", slno)) = 1
        End Function
    End Class

End Namespace
