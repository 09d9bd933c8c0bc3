Imports System.Text
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Conditions of a BLL's WHERE clause. Field and operator come from code; values go into the
    ''' command as parameters.
    ''' </summary>
    Public Class Criteria
        Private ReadOnly mConditions As New List(Of Tuple(Of String, String, Object, String))

        ''' <summary>Adds "field op value"; joinWith links it to the condition before ("AND" when empty).</summary>
        Public Sub Add(ByVal field As String, ByVal op As String, ByVal value As Object, ByVal joinWith As String)
            mConditions.Add(Tuple.Create(field, op, value, joinWith))
        End Sub

        Public Sub Clear()
            mConditions.Clear()
        End Sub

        ''' <summary>Returns the WHERE clause ("" without conditions) and adds its parameters to the command.</summary>
        Friend Function ApplyTo(ByVal command As NpgsqlCommand) As String
            Dim where As New StringBuilder
            For i As Integer = 0 To mConditions.Count - 1
                Dim condition = mConditions(i)
                If i > 0 Then
                    where.Append(" " & IIf(condition.Item4.Length > 0, condition.Item4, "AND") & " ")
                End If
                where.Append(condition.Item1 & " " & condition.Item2 & " @c" & i)
                command.Parameters.AddWithValue("c" & i, condition.Item3)
            Next
            Return IIf(where.Length > 0, " WHERE " & where.ToString, "")
        End Function
    End Class
End Namespace
