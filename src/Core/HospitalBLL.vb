Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalBLL
        ''' <summary>
        ''' The multi-hospitals that the user may work in (MH_CODE, MHC_DESC, MHC_ADD1); hoCode, when
        ''' not empty, keeps only that one.
        ''' </summary>
        Public Function GetMultiHospital(ByVal userCode As String, ByVal hoCode As String) As DataTable
            ' Users reach multi-hospitals through user_hospital rows. When @ho is '', the OR lets
            ' every linked row through; otherwise only the row whose code matches, for example
            ' 'MH01', is kept.
            Dim command As New NpgsqlCommand("SELECT m.mh_code AS ""MH_CODE"", m.mhc_desc AS ""MHC_DESC"", m.mhc_add1 AS ""MHC_ADD1"" " &
                "FROM multi_hospital m JOIN user_hospital u ON u.mh_code = m.mh_code " &
                "WHERE u.user_code = @user AND (@ho = '' OR m.mh_code = @ho) ORDER BY m.mh_code")
            ' Nothing becomes '' so each parameter has a value. For hoCode, that empty value is
            ' what turns the code filter off in the SQL above.
            command.Parameters.AddWithValue("user", If(userCode, ""))
            command.Parameters.AddWithValue("ho", If(hoCode, ""))
            Return GetDataTable(command)
        End Function

        ''' <summary>The hospital settings rows that meet the criteria, in the order they were made.</summary>
        Public Function Retrieve(ByVal objCriteria As Criteria) As List(Of HospitalDto)
            Dim command As New NpgsqlCommand()
            ' ApplyTo must get this same command: it returns the WHERE text and also adds the @c0,
            ' @c1… parameters. An empty Criteria adds nothing, and every row is read.
            command.CommandText = "SELECT * FROM hospital_settings" & objCriteria.ApplyTo(command) & " ORDER BY hospital_id"
            Dim list As New List(Of HospitalDto)
            For Each dRow As DataRow In GetDataTable(command).Rows
                Dim dto As New HospitalDto
                ' ToString turns a database NULL into '', which keeps the DTO's address parts from
                ' being Nothing.
                dto.HospitalName = dRow("hospital_name").ToString
                dto.HospitalAddress1 = dRow("address1").ToString
                dto.HospitalAddress2 = dRow("address2").ToString
                dto.HospitalAddress3 = dRow("address3").ToString
                dto.HospitalAddress4 = dRow("address4").ToString
                dto.CentralHospital = dRow("central_hospital")
                dto.UserLoginValidityIntervel = dRow("login_validity_interval")
                list.Add(dto)
            Next
            Return list
        End Function
    End Class
End Namespace
