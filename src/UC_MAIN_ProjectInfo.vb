''' <summary>
''' Shows the current project's settings as eleven rows in a fixed order, edits the selected row
''' through a dialog, and writes the grid back into the project. SetWELDETOProject, GetWELDETOProjectInfo
''' and the Select Case in ButUpdate_Click all depend on the same row order, so any added or
''' reordered row must change all three.
''' </summary>
Public Class UC_MAIN_ProjectInfo
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form 設計工具產生的程式碼 "

    ''' <summary>
    ''' The constructor only lays out the designer controls and builds no data set, so the grid
    ''' stays empty and DS_PrjInfo stays Nothing until SetWELDETOProject is called.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Used only to set WELDETOProjectModified after a saved edit. It must be assigned by
    ''' SetWELDETOProject before ButUpdate_Click reaches a dialog that saves.
    ''' </summary>
    Private frmParent As FrmMain
    ''' <summary>
    ''' The project whose ProjectInfo is replaced at the end of every Update click. It is set in the
    ''' same call that first creates DS_PrjInfo, so it is already assigned whenever the data set
    ''' exists.
    ''' </summary>
    Private oProject As WELDETOProject

    ''' <summary>
    ''' Nothing until the first SetWELDETOProject and again after CloseWELDETOProject. While it is
    ''' Nothing, GetWELDETOProjectInfo returns Nothing and the Update button does nothing.
    ''' </summary>
    Private DS_PrjInfo As DataSet

    ''' <summary>
    ''' Reads the settings back by row index (0 = project name ... 10 = assembly description), so
    ''' the table must hold the eleven rows added by SetWELDETOProject.
    ''' </summary>
    Public Function GetWELDETOProjectInfo() As WELDETOProjectInfo
        ' This guard covers both the state before the first load and the state after
        ' CloseWELDETOProject.
        If IsNothing(DS_PrjInfo) Then
            Return Nothing
        End If

        ' A new object is built on every call, and only the eleven grid values are copied into it.
        ' Callers get a snapshot, not a live view of the grid.
        Dim oPI As New WELDETOProjectInfo

        ' Convert.ToString turns a DBNull cell into an empty string, so an empty cell reads back
        ' as "" rather than throwing. Fewer than eleven rows makes the row indexer throw.
        oPI.ProjectName = Convert.ToString(DS_PrjInfo.Tables(0).Rows(0).Item("Property"))
        oPI.ProjectFileLocation = Convert.ToString(DS_PrjInfo.Tables(0).Rows(1).Item("Property"))
        oPI.DllOutputLocation = Convert.ToString(DS_PrjInfo.Tables(0).Rows(2).Item("Property"))
        oPI.DocumentLocation = Convert.ToString(DS_PrjInfo.Tables(0).Rows(3).Item("Property"))

        oPI.VBCLocation = Convert.ToString(DS_PrjInfo.Tables(0).Rows(4).Item("Property"))
        oPI.CSCLocation = Convert.ToString(DS_PrjInfo.Tables(0).Rows(5).Item("Property"))

        ' String.Equals is an ordinal, case-sensitive compare. Only the exact text "(none)" means
        ' no prefix, so a cell holding "(None)" is taken as prefix text with AddTbPrefix True.
        If Convert.ToString(DS_PrjInfo.Tables(0).Rows(6).Item("Property")).Equals("(none)") Then
            oPI.AddTbPrefix = False
            oPI.TbPrefix = ""
        Else
            oPI.AddTbPrefix = True
            oPI.TbPrefix = Convert.ToString(DS_PrjInfo.Tables(0).Rows(6).Item("Property"))
        End If
        If Convert.ToString(DS_PrjInfo.Tables(0).Rows(7).Item("Property")).Equals("(none)") Then
            oPI.AddSpPrefix = False
            oPI.SpPrefix = ""
        Else
            oPI.AddSpPrefix = True
            oPI.SpPrefix = Convert.ToString(DS_PrjInfo.Tables(0).Rows(7).Item("Property"))
        End If

        ' The assembly values are copied as plain text; nothing here checks the format of the
        ' version row.
        oPI.AsmTitle = Convert.ToString(DS_PrjInfo.Tables(0).Rows(8).Item("Property"))
        oPI.AsmVersion = Convert.ToString(DS_PrjInfo.Tables(0).Rows(9).Item("Property"))
        oPI.AsmDescription = Convert.ToString(DS_PrjInfo.Tables(0).Rows(10).Item("Property"))

        Return oPI

    End Function

    ''' <summary>
    ''' Builds the one-table data set whose column names "Name" and "Property" are the keys that
    ''' every other method reads and writes. It is called only when DS_PrjInfo is Nothing, so it
    ''' never replaces a live table.
    ''' </summary>
    Private Sub InitDG()

        ' Every method reaches the table as Tables(0), so the "ProjectInfo" names are not used for
        ' lookup.
        Dim ds As New DataSet("ProjectInfo")
        Dim dtPrjInfo As New DataTable("ProjectInfo")
        Dim dcName As New DataColumn("Name")
        Dim dcProperty As New DataColumn("Property")

        dtPrjInfo.Columns.Add(dcName)
        dtPrjInfo.Columns.Add(dcProperty)

        ds.Tables.Add(dtPrjInfo)

        DS_PrjInfo = ds

        ' Binding here shows the empty two-column table. SetWELDETOProject unbinds it before
        ' filling and binds it again afterwards.
        DataGrid1.DataSource = DS_PrjInfo.Tables(0)


    End Sub

    ''' <summary>
    ''' Disables the control and drops the data set. The next SetWELDETOProject builds a fresh one.
    ''' </summary>
    Public Sub CloseWELDETOProject()

        ' The grid is unbound before the data set is dropped, so it stops showing rows from a set
        ' that no longer belongs to any project.
        DataGrid1.DataSource = Nothing
        DS_PrjInfo = Nothing
        Me.Enabled = False


    End Sub

    ''' <summary>
    ''' Loads the settings of o into the grid and enables the control. f is kept so later edits can
    ''' set its WELDETOProjectModified flag. Both must be set before the Update button can act.
    ''' </summary>
    Public Sub SetWELDETOProject(ByVal o As WELDETOProject, ByVal f As FrmMain)

        ' After CloseWELDETOProject this rebuilds the schema. On later loads the existing table is
        ' reused and only its rows are replaced.
        If IsNothing(DS_PrjInfo) Then
            InitDG()
        End If

        '----- set form -----
        frmParent = f
        ' Stored before any rows are added, so the project referenced by later Update clicks is
        ' the one whose values are shown.
        oProject = o

        ' Clearing first lets a second project load replace the rows instead of appending eleven
        ' more. The grid is unbound while rows are added: Mono's DataGrid loses its current-row
        ' tracking when rows are added to a bound, shown grid.
        DataGrid1.DataSource = Nothing
        DS_PrjInfo.Tables(0).Rows.Clear()

        ' NewRow gives a detached row with the table's schema. Its index is fixed by the order of
        ' the Rows.Add calls below, and that order is what the rest of the class relies on.
        Dim dr As DataRow = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Project Name"
        dr("Property") = o.ProjectInfo.ProjectName
        DS_PrjInfo.Tables(0).Rows.Add(dr)
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Project File Location"
        dr("Property") = o.ProjectInfo.ProjectFileLocation
        DS_PrjInfo.Tables(0).Rows.Add(dr)
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Dll Output Location"
        dr("Property") = o.ProjectInfo.DllOutputLocation
        DS_PrjInfo.Tables(0).Rows.Add(dr)
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Document Output Location"
        dr("Property") = o.ProjectInfo.DocumentLocation
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        '----- VB Compiler Location -----
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "VB.NET Compiler"
        dr("Property") = o.ProjectInfo.VBCLocation
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        '----- CS Compiler Location -----
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "C# Compiler"
        dr("Property") = o.ProjectInfo.CSCLocation
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        '----- table prefix -----
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Table Class Prefix"
        ' Writes the same "(none)" marker that GetWELDETOProjectInfo and the prefix dialog branch
        ' test for. Both sides must use the identical string.
        If o.ProjectInfo.AddTbPrefix Then
            dr("Property") = o.ProjectInfo.TbPrefix
        Else
            dr("Property") = "(none)"
        End If
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        '----- store procedure prefix -----
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "SP Class Prefix"
        If o.ProjectInfo.AddSpPrefix Then
            dr("Property") = o.ProjectInfo.SpPrefix
        Else
            dr("Property") = "(none)"
        End If
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        '----- assembly Title -----
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Assembly Title"
        dr("Property") = o.ProjectInfo.AsmTitle
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        '----- assembly Version -----
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Assembly Version"
        dr("Property") = o.ProjectInfo.AsmVersion
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        '----- assembly Description -----
        dr = DS_PrjInfo.Tables(0).NewRow
        dr("Name") = "Assembly Description"
        dr("Property") = o.ProjectInfo.AsmDescription
        DS_PrjInfo.Tables(0).Rows.Add(dr)

        ' The grid is bound again only after all eleven rows exist, so it never shows a partly
        ' filled table.
        DataGrid1.DataSource = DS_PrjInfo.Tables(0)

        ' Enabling the control makes the Update button usable; CloseWELDETOProject reverses this.
        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the editor dialog that matches the selected row and copies any saved value into the
    ''' grid cell. It then rebuilds the whole ProjectInfo from the grid and stores it on oProject.
    ''' </summary>
    Private Sub ButUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUpdate.Click

        If IsNothing(DS_PrjInfo) Then
            Exit Sub
        End If

        ' CurrentRowIndex is -1 when the grid has no current row, and this exits before any dialog
        ' is created.
        If DataGrid1.CurrentRowIndex < 0 Then
            Exit Sub
        End If

        ' This generic dialog serves the nine plain rows 0–5 and 8–10. It is still created and
        ' disposed on the two prefix rows, which use their own dialog instead.
        Dim frm As New FrmUC_Main_PropertyUpdate

        ' The case number is the row's position as added by SetWELDETOProject. An index above 10
        ' matches no case, so no dialog is shown and the project info is just rebuilt unchanged.
        Select Case DataGrid1.CurrentRowIndex
            Case 0

                '----- Project Name -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.PROJECT_NAME, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                ' Each plain case passes the row's Name as the caption and its Property as the
                ' current value, and shows the dialog modally. This click handler continues only
                ' after the dialog closes.
                frm.ShowDialog()
                ' The cell and the parent's modified flag change only when the dialog reports
                ' SaveFlag. If it was cancelled, the row keeps its old text.
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If
            Case 1

                '----- Project File Location -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.PROJECT_FILE_LOCATION, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If
            Case 2

                '----- Dll Location -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.DLL_LOACTION, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If
            Case 3

                '----- Document Output Location -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.DOC_LOACTION, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If

            Case 4

                '----- VB Compiler Location -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.VBC_LOCATION, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If

            Case 5

                '----- C# Compiler Location -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.CSC_LOCATION, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If
            Case 6

                '----- Table Prefix -----
                Dim frmTB As New FrmUC_Main_PropertyUpdateForTBSPPrefix
                ' The "(none)" marker in the grid becomes (False, "") for the prefix dialog, and
                ' any other text becomes (True, text). The dialog therefore never sees the marker
                ' itself.
                If Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")).Equals("(none)") Then
                    frmTB.UpdateKind(FrmUC_Main_PropertyUpdateForTBSPPrefix.PropertyPrefixUpdateKind.TABLE_PREFIX, False, "")
                Else
                    frmTB.UpdateKind(FrmUC_Main_PropertyUpdateForTBSPPrefix.PropertyPrefixUpdateKind.TABLE_PREFIX, True, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                End If
                frmTB.ShowDialog()
                If frmTB.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    ' NewFlag picks what goes back in the cell: the new prefix text, or the
                    ' "(none)" marker. For example, switching the prefix off stores "(none)",
                    ' which GetWELDETOProjectInfo reads back as AddTbPrefix False with TbPrefix
                    ' "".
                    If frmTB.NewFlag Then
                        DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frmTB.NewValue
                    Else
                        DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = "(none)"
                    End If
                End If
                ' The prefix dialog is local to this case and is disposed here. frm is disposed
                ' after the Select.
                frmTB.Dispose()
            Case 7

                '----- Store Procedure Prefix -----
                Dim frmSP As New FrmUC_Main_PropertyUpdateForTBSPPrefix
                ' This is the same marker translation as row 6, applied to the stored-procedure
                ' prefix row and the STORE_PROCEDURE_PREFIX kind.
                If Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")).Equals("(none)") Then
                    frmSP.UpdateKind(FrmUC_Main_PropertyUpdateForTBSPPrefix.PropertyPrefixUpdateKind.STORE_PROCEDURE_PREFIX, False, "")
                Else
                    frmSP.UpdateKind(FrmUC_Main_PropertyUpdateForTBSPPrefix.PropertyPrefixUpdateKind.STORE_PROCEDURE_PREFIX, True, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                End If
                frmSP.ShowDialog()
                If frmSP.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    If frmSP.NewFlag Then
                        DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frmSP.NewValue()
                    Else
                        DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = "(none)"
                    End If
                End If
                frmSP.Dispose()
            Case 8

                '----- Assembly Title -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.ASM_TITLE, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If
            Case 9

                '----- Assembly Version -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.ASM_VERSION, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If
            Case 10

                '----- Assembly Description -----
                frm.UpdateKind(FrmUC_Main_PropertyUpdate.PropertyUpdateKind.ASM_DESCRIPTION, Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Name")), Convert.ToString(DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property")))
                frm.ShowDialog()
                If frm.SaveFlag Then
                    frmParent.WELDETOProjectModified = True
                    DS_PrjInfo.Tables(0).Rows(DataGrid1.CurrentRowIndex).Item("Property") = frm.NewValue
                End If
        End Select
        ' frm is disposed on every path through the Select, including the prefix rows where it was
        ' never shown.
        frm.Dispose()

        ' This runs after every click that gets past the guards, even when the dialog was
        ' cancelled. It replaces oProject.ProjectInfo with a new object built from all eleven
        ' rows, so the project always matches the grid afterwards.
        oProject.ProjectInfo = GetWELDETOProjectInfo()

    End Sub
End Class
