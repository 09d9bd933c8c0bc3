Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    Public Class MultiHospitalBLL
        ''' <summary>The multi-hospitals that meet the criteria, as MultiHospitalName and MultiAddress1..4.</summary>
        Public Function RetrieveAsDt(ByVal objCriteria As Criteria) As DataTable
            Dim command As New NpgsqlCommand()
            ' The criteria text lands between FROM and ORDER BY, so conditions must name the
            ' table's own columns, such as mh_code. PostgreSQL does not let a WHERE see aliases
            ' like MultiHospitalName.
            command.CommandText = "SELECT mh_code AS ""MH_CODE"", mhc_desc AS ""MultiHospitalName"", mhc_add1 AS ""MultiAddress1"", " &
                "mhc_add2 AS ""MultiAddress2"", mhc_add3 AS ""MultiAddress3"", mhc_add4 AS ""MultiAddress4"" FROM multi_hospital" &
                objCriteria.ApplyTo(command) & " ORDER BY mh_code"
            Return GetDataTable(command)
        End Function
    End Class
End Namespace
