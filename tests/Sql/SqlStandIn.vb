Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

Namespace Sql
    ''' <summary>
    ''' The SQL Server stand-in that test.sh starts (stubs/TdsServer on 127.0.0.1, with the login of the pane's
    ''' update check and of IXDAZA) and the form-side settings that point a configurator at it.
    ''' </summary>
    Public Module SqlStandIn
        Public Const Server As String = "127.0.0.1"
        Public Const User As String = "sa"
        Public Const Password As String = "<password>"

        ''' <summary>Replaces the rows of a database with the sample rows in data/Sql/name.</summary>
        Public Sub LoadRows(database As String, name As String)
            Using c As New SqlConnection("data source =" & Server & "; initial catalog = " & database & "; user id = " & User & "; password =" & Password)
                c.Open()
                Dim sql = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Sql", name))
                Call New SqlCommand(sql, c).ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Runs one statement with parameters p0, p1, ... and returns its first column of the first row.</summary>
        Public Function Scalar(database As String, sql As String, ParamArray values() As Object) As Object
            Using c As New SqlConnection("data source =" & Server & "; initial catalog = " & database & "; user id = " & User & "; password =" & Password)
                c.Open()
                Dim cmd As New SqlCommand(sql, c)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>The form's server setting (its SERVER_NAME, user and password fields).</summary>
        Public Sub PointAtStandIn(form As Form)
            SetField(form, "SERVER_NAME", Server)
            SetField(form, "user_id", User)
            SetField(form, "password", Password)
        End Sub

        Public Sub SetField(o As Object, name As String, v As Object)
            o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(o, v)
        End Sub

        Public Function GetField(o As Object, name As String) As Object
            Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
        End Function

        Public Function Ctl(Of T As Control)(form As Form, name As String) As T
            Return CType(form.Controls.Find(name, True)(0), T)
        End Function

        Public Function Items(combo As ComboBox) As String()
            Return combo.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToArray()
        End Function
    End Module
End Namespace
