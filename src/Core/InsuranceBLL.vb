Imports System.Configuration
Imports System.Data
Imports Cylaza.Sysatro.CAS.Domain
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' Every method opens its own connection from the "CAS" connection string and disposes it
    ''' before returning, so no database state is kept between calls.
    ''' </summary>
    Public Class InsuranceBLL
        Private ReadOnly ConnectionString As String = ConfigurationManager.ConnectionStrings("CAS").ConnectionString

        ''' <summary>
        ''' The first 100 insurances that are open or were closed today, narrowed by each argument that is not
        ''' empty: insurer, patient number and policy number exactly, the name by any part whatever its case.
        ''' </summary>
        Public Function GetInsuranceClosingList(ByVal insCode As String, ByVal patientNo As String, ByVal patientName As String, ByVal policyNo As String) As DataTable
            ' CLStatus is 'NCL' when the insurance has no closing row and 'CL' otherwise; because
            ' the WHERE clause keeps only unclosed rows and rows closed on current_date, 'CL'
            ' always means closed today. An empty insurer, patient or policy argument switches its
            ' filter off. An empty name matches every row, because strpos of an empty string is 1;
            ' "ohn" matches "JOHN SMITH" at position 2.
            Const Sql As String =
                "SELECT p.pt_no AS ""PatientNo"", p.pt_name AS ""PatientName"", " &
                "CASE WHEN c.ins_slno IS NULL THEN 'NCL' ELSE 'CL' END AS ""CLStatus"", p.pt_status AS ""PatStatus"", " &
                "i.ins_desc AS ""InsDesc"", pi.policy_no AS ""PolicyNo"", pi.ind_pfdate AS ""IND_PFDATE"", " &
                "pi.ind_pto AS ""ind_pto"", pi.ins_slno AS ""INS_SLNO"" " &
                "FROM patient_insurance pi JOIN patient p ON p.pt_no = pi.pt_no JOIN insurer i ON i.ins_code = pi.ins_code " &
                "LEFT JOIN insurance_closing c ON c.ins_slno = pi.ins_slno " &
                "WHERE (c.ins_slno IS NULL OR c.closed_on = current_date) " &
                "AND (@insCode = '' OR pi.ins_code = @insCode) AND (@patientNo = '' OR pi.pt_no = @patientNo) " &
                "AND strpos(upper(p.pt_name), upper(@patientName)) > 0 AND (@policyNo = '' OR pi.policy_no = @policyNo) " &
                "ORDER BY pi.ins_slno LIMIT 100"
            Dim table As New DataTable
            ' The adapter opens and closes the connection itself, so Open is not called here.
            Using connection As New NpgsqlConnection(ConnectionString), command As New NpgsqlCommand(Sql, connection)
                ' Parameters are bound by name, so their order does not matter.
                command.Parameters.AddWithValue("insCode", insCode)
                command.Parameters.AddWithValue("patientNo", patientNo)
                command.Parameters.AddWithValue("patientName", patientName)
                command.Parameters.AddWithValue("policyNo", policyNo)
                Using adapter As New NpgsqlDataAdapter(command)
                    adapter.Fill(table)
                End Using
            End Using
            ' An empty table, not Nothing, is returned when no row matches.
            Return table
        End Function

        ''' <summary>
        ''' Closes every insurance in the list today, in one transaction. False, with none saved, when the
        ''' database refuses any of them.
        ''' </summary>
        Public Function SaveInsuranceClosing(ByVal closing As InsuranceClosingDto) As Boolean
            ' Ins_Slno arrives as text and is cast to integer on the server, so non-numeric text
            ' is refused there. Ins_Valid_Upto must be day/month/year separated by slashes.
            ' closed_on is always the server's current date.
            Const Sql As String =
                "INSERT INTO insurance_closing (ins_slno, pt_no, mh_code, us_code, valid_upto, closed_on) " &
                "VALUES (CAST(@insSlno AS integer), @ptNo, @mhCode, @usCode, to_date(@validUpto, 'DD/MM/YYYY'), current_date)"
            Using connection As New NpgsqlConnection(ConnectionString)
                connection.Open()
                ' Nothing is saved unless Commit runs; disposing the transaction uncommitted rolls
                ' back every insert already made in the loop.
                Using transaction As NpgsqlTransaction = connection.BeginTransaction()
                    Try
                        ' An empty list runs no insert, commits nothing and returns True.
                        For Each ins As InsDto In closing.InsClosing
                            ' Each command is tied to the transaction so its insert takes part in
                            ' the single commit or rollback.
                            Using command As New NpgsqlCommand(Sql, connection, transaction)
                                command.Parameters.AddWithValue("insSlno", ins.Ins_Slno)
                                command.Parameters.AddWithValue("ptNo", ins.PT_NO)
                                command.Parameters.AddWithValue("mhCode", ins.MH_CODE)
                                command.Parameters.AddWithValue("usCode", ins.US_CODE)
                                command.Parameters.AddWithValue("validUpto", ins.Ins_Valid_Upto)
                                command.ExecuteNonQuery()
                            End Using
                        Next
                        transaction.Commit()
                        Return True
                    Catch ex As PostgresException
                        ' Only errors reported by the database server become False, and the
                        ' rollback then happens when the Using block disposes the transaction. Any
                        ' other exception passes to the caller.
                        Return False
                    End Try
                End Using
            End Using
        End Function
    End Class
End Namespace
