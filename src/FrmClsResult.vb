' Shows a piece of generated class text in RichTextBox1 and lets the user copy it or save it as a
' .vb file. Three fields, Modified, Saved and Filename, record the text's save state. Every edit,
' save or name change updates them and then calls UpdateFormCaption, so the caption follows them.
' On closing, modified text is saved, dropped or left to the user's answer in FrmAskHowToDo,
' depending on the DiscardAll and SaveAll flags.
Imports System.IO
Public Class FrmClsResult
    ''' <summary>
    ''' Starts True, so a freshly shown result counts as unsaved and closing it will offer to save.
    ''' </summary>
    Dim Modified As Boolean = True
    Dim ClassName As String
    Dim Saved As Boolean = False
    Dim Filename As String

    Public Sub SetClassName(ByVal name As String)
        ClassName = name
        UpdateFormCaption()
    End Sub

    ''' <summary>
    ''' For class Customer that has never been saved, this gives "Customer * [Not Saved Yet]". After
    ''' a save it gives "Customer [path]", and after a later edit it gives "Customer * [path]".
    ''' </summary>
    Private Sub UpdateFormCaption()
        If Modified Then
            Me.Text = ClassName & " *"
        Else
            Me.Text = ClassName
        End If
        If Saved Then
            Me.Text = Me.Text & " [" & Filename & "]"
        Else
            ' Reached after an edit clears Saved. A Filename that is already known is still shown,
            ' and only the asterisk marks the change.
            If Filename = "" Then
                Me.Text = Me.Text & " [Not Saved Yet]"
            Else
                Me.Text = Me.Text & " [" & Filename & "]"
            End If

        End If
    End Sub

    Private Sub ButCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCopy.Click
        ' Passing True keeps the text on the clipboard after the application exits.
        Clipboard.SetDataObject(RichTextBox1.Text, True)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.SaveFileDialog1.Filter = "Class File|*.vb"
        Me.SaveFileDialog1.FileName = ClassName
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            ' FileMode.Create replaces any existing file of that name rather than appending to it.
            Dim fs As New System.IO.FileStream(SaveFileDialog1.FileName, System.IO.FileMode.Create)
            Dim sw As New System.IO.StreamWriter(fs)
            sw.Write(RichTextBox1.Text)
            sw.Flush()
            sw.Close()
            fs.Close()
            ' Clearing Modified here lets the form close later without a save prompt, until the
            ' text changes again.
            Modified = False
            Saved = True
            Filename = SaveFileDialog1.FileName
            UpdateFormCaption()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FrmClsResult_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Modified Then
            ' Nothing is saved or asked when DiscardAll is set, and SaveAll saves without asking.
            If Not DiscardAll Then
                If SaveAll Then
                    SaveFile()
                Else
                    Dim frmHand As New FrmAskHowToDo
                    frmHand.SetFilename(ClassName)
                    frmHand.ShowDialog()
                    If frmHand.Yes Then
                        SaveFile()
                    End If
                    frmHand.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the text back to the last chosen file, or asks for a location when none has been
    ''' chosen. Unlike Button1_Click, it leaves Modified, Saved and Filename unchanged.
    ''' </summary>
    Private Sub SaveFile()
        If Filename <> "" Then
            Dim fs As New System.IO.FileStream(Filename, System.IO.FileMode.Create)
            Dim sw As New System.IO.StreamWriter(fs)
            sw.Write(RichTextBox1.Text)
            sw.Flush()
            sw.Close()
            fs.Close()
        Else
            Me.SaveFileDialog1.Filter = "Class File|*.vb"
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Dim fs As New System.IO.FileStream(SaveFileDialog1.FileName, System.IO.FileMode.Create)
                Dim sw As New System.IO.StreamWriter(fs)
                sw.Write(RichTextBox1.Text)
                sw.Flush()
                sw.Close()
                fs.Close()
            End If
        End If
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        ' TextChanged fires for programmatic changes as well as typing, so any change marks the
        ' content unsaved.
        Modified = True
        Saved = False
        UpdateFormCaption()

    End Sub

    Private Sub FrmClsResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
