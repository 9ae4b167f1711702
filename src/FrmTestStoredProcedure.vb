Option Strict On 
Option Explicit On 

Imports System.Data.SqlClient
''' <summary>
''' Test window showing a stored procedure's description, result kind and parameter names, read
''' through the spWELDETO metadata procedures.
''' </summary>
Public Class FrmTestStoredProcedure

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' SetStoredProcedure connects with this string, the open project's connection that FrmMain
    ''' hands in, not with the designer's SqlConnection1.
    ''' </summary>
    Friend m_ConnStr As String


    ' Class access method.
    Public Sub SetStoredProcedure(ByVal spName As String)
        ' Variable Define.
        Dim myCon As New SqlConnection(m_ConnStr)
        Dim myCmd As New SqlCommand

        Dim myReader As SqlDataReader

        ' Output values longer than 50 characters come back cut to 50.
        Dim Msg1 As New SqlParameter("@MSG1", SqlDbType.NVarChar, 50)
        Dim Msg2 As New SqlParameter("@MSG2", SqlDbType.NVarChar, 50)
        Dim objName As New SqlParameter("@objName", spName)

        Msg1.Direction = ParameterDirection.Output
        Msg2.Direction = ParameterDirection.Output

        Try
            ' Open connection
            If myCon.State <> ConnectionState.Open Then
                myCon.Open()
            End If

            ' Call spWELDETO_SPDescription_get
            myCmd.Connection = myCon
            myCmd.CommandType = CommandType.StoredProcedure
            myCmd.CommandText = "spWELDETO_SPDescription_get"

            myCmd.Parameters.Add(Msg1)
            myCmd.Parameters.Add(Msg2)
            myCmd.Parameters.Add(objName)
            ' This run only fills the output parameters; ExecuteReader below runs the procedure a
            ' second time to read its row.
            myCmd.ExecuteNonQuery()

            ' Only SUCCESS counts, compared case-sensitively after trimming; anything else shows
            ' Msg2 and stops.
            If (Convert.ToString(Msg1.Value)).Trim.Equals("SUCCESS") Then
                '=== Check the result set of spWELDETO_SPDescription_get. ===
                myReader = myCmd.ExecuteReader
                ' Only the first row is used; with no row the text boxes keep their old text.
                If myReader.Read Then
                    TxtSpName.Text = spName
                    TxtSpInfo.Text = Convert.ToString(myReader("WELDETO_Remark")).Trim
                    ' A result kind other than these three adds no suffix.
                    Select Case Convert.ToString(myReader("WELDETO_Result")).Trim
                        Case "VOID"
                            TxtSpInfo.Text &= " (VOID)"
                        Case "SCALAR"
                            TxtSpInfo.Text &= " (SCALAR)"
                        Case "RECORDSET"
                            TxtSpInfo.Text &= " (RECORDSET)"
                    End Select
                End If
                myReader.Close()

            Else
                ExclMsg("The " & spName & " is not qualfied by Obbligato specification. " & _
                        "Check if you have the correct header in stored-procedure." & vbCrLf & _
                        "[Obbligato Message:" & Convert.ToString(Msg2.Value) & "]")
                Exit Sub
            End If

            '=== Get Stored-Procedure Parameter list ===
            If myCon.State <> ConnectionState.Open Then
                myCon.Open()
            End If

            ' Call spWELDETO_SPParameter_list
            myCmd.CommandType = CommandType.StoredProcedure
            myCmd.CommandText = "dbo.spWELDETO_SPParameter_list"
            ' Clearing lets the same parameter objects be added again; a collection rejects a
            ' parameter it already holds.
            myCmd.Parameters.Clear()

            myCmd.Parameters.Add(Msg1)
            myCmd.Parameters.Add(Msg2)
            myCmd.Parameters.Add(objName)
            myCmd.ExecuteNonQuery()

            If Not (Convert.ToString(Msg1.Value)).Equals("SUCCESS") Then
                ' If spWELDETO_SPParameter_list does not succeed,
                ' stop procedure and return.
                ErrMsg(Convert.ToString(Msg2.Value))
                Exit Sub
            End If

            myReader = myCmd.ExecuteReader

            Dim myMsgPara As UC_SP_MessageField
            While myReader.Read
                myMsgPara = New UC_SP_MessageField
                myMsgPara.lblName.Text = Convert.ToString(myReader("SP_name"))
                myMsgPara.Top = Panel2.Controls.Count * myMsgPara.Height
                Panel2.Controls.Add(myMsgPara)
            End While

            myReader.Close()
            myCon.Close()

            myReader = Nothing

        Catch ex As SqlException
            ' Only SqlException is caught here; other exceptions reach the caller.
            ErrMsg("There is an exception thrown when execute " & spName & " :[" & ex.Message & "]")

        Finally
            myCon.Close()
        End Try
    End Sub

End Class
