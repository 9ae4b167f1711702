''' <summary>
''' Runs the spU_Logon_check stored procedure on the connection of a WELDETOProject given through
''' SetWELDETOProject, then shows the row count of the procedure's first result set.
''' </summary>
Public Class FrmTest

    Private oProject As WELDETOProject

    Sub SetWELDETOProject(ByVal o As WELDETOProject)
        oProject = o
    End Sub


    ''' <summary>
    ''' SetWELDETOProject must be called before this button is clicked, because oProject is
    ''' otherwise Nothing.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cn = oProject.ConnectionProfile.GetConnectionObj()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "spU_Logon_check"
        cmd.CommandType = CommandType.StoredProcedure
        ' Both output parameters are added so the procedure can set them, but their returned
        ' values are never read here.
        Dim msg1 As New SqlClient.SqlParameter("@MSG1", SqlDbType.NVarChar, 50)
        Dim msg2 As New SqlClient.SqlParameter("@MSG2", SqlDbType.NVarChar, 50)
        msg1.Direction = ParameterDirection.Output
        msg2.Direction = ParameterDirection.Output

        cmd.Parameters.Add(msg1)
        cmd.Parameters.Add(msg2)


        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(ds)

        ' Tables(0) needs the procedure to return at least one result set.
        MsgBox(ds.Tables(0).Rows.Count)
    End Sub
End Class
