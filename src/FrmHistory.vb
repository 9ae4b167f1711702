' Lists version-history entries by date and shows the text of the selected entry line by line. On
' load, the entries from ClsHistory.GetHistory are copied into two parallel lists, arrDate and
' arrHistory, that share indexes, and the dates fill ListView1. Selecting a date looks up its
' index and splits that entry's text into ListBox1. The first entry is shown initially.
Imports System.Data.OleDb
Public Class FrmHistory
    Dim arrDate As New ArrayList
    Dim arrHistory As New ArrayList

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            Dim i As Integer
            For i = 0 To arrHistory.Count - 1
                ' Matches by the displayed date text, so when two entries share a date the first
                ' one found is shown.
                If CType(arrDate(i), String) = ListView1.SelectedItems(0).Text Then
                    Me.Label1.Text = "Version History of " & CType(arrDate(i), String)
                    Me.ListBox1.Items.Clear()
                    Dim Str As String = CType(arrHistory(i), String)
                    ' ToCharArray(0, 1) yields only the carriage return, so each piece after the
                    ' first starts with the line feed. Trim strips it, so "a" & vbCrLf & "b"
                    ' becomes "a" and "b".
                    Dim StrArr() As String = Str.Split(vbCrLf.ToCharArray(0, 1))
                    Dim j As Integer = 0
                    For j = 0 To UBound(StrArr)
                        ' ListBox1 is not sorted, so lines appear in their written order.
                        Me.ListBox1.Items.Add(StrArr(j).Trim)
                    Next j

                    Exit For
                End If
            Next i
        End If

    End Sub

    Private Sub FrmHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim arr As ArrayList = ClsHistory.GetHistory
        Dim x As ClsHistory
        Dim i As Integer
        For i = 0 To arr.Count - 1
            ' Both lists skip the same non-ClsHistory items, which keeps arrDate and arrHistory
            ' aligned by index.
            If TypeOf arr(i) Is ClsHistory Then
                x = CType(arr(i), ClsHistory)
                arrDate.Add(x.strDate)
                arrHistory.Add(x.strHistory)
            End If
        Next

        ' Display
        Dim s As String
        For Each s In arrDate
            Me.ListView1.Items.Add(s, 0)
        Next

        ' Guards against an empty history, where arrDate(0) would throw.
        If arrHistory.Count > 0 Then
            Me.Label1.Text = "Version History of " & Convert.ToString(arrDate(0))
            Dim Str As String = CType(arrHistory(0), String)
            Dim StrArr() As String = Str.Split(vbCrLf.ToCharArray(0, 1))
            Dim j As Integer = 0
            For j = 0 To UBound(StrArr)
                Me.ListBox1.Items.Add(StrArr(j).Trim)
            Next j
        End If
    End Sub

End Class
