''' <summary>
''' Windows Forms window that, on first display, runs Populate to enable or disable the Help button
''' from Definition.Store.ShowHelp. Each lettered Cmd_ button sends its own control Name to the
''' public CallFields, so one method gets the click and tells the buttons apart by name. Help opens
''' the ParaMESH_Help form when ShowHelp is set and then disables its own button. Show More toggles
''' a panel, and Continue closes the window. GRU_Store is a public integer, 0 by default, that
''' Populate reads each time it runs.
''' </summary>
Public Class ParaMESH_GRU

    Public GRU_Store As Integer = 0

    ''' <summary>
    ''' Shown is raised only the first time this form instance is displayed, so this automatic
    ''' Populate happens once per instance; any later refresh needs an explicit Populate call.
    ''' </summary>
    Private Sub ParaMESH_GRU_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call Me.Populate()
    End Sub
    ''' <summary>
    ''' Every handler of this kind passes Name, not Text, so CallFields receives a key such as
    ''' "Cmd_FCAN". Renaming a button in the designer changes the string it sends.
    ''' </summary>
    Private Sub Cmd_FCAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_FCAN.Click
        Call CallFields(Cmd_FCAN.Name)
    End Sub
    Private Sub Cmd_LNZ0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_LNZ0.Click
        Call CallFields(Cmd_LNZ0.Name)
    End Sub
    Private Sub Cmd_ALVC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ALVC.Click
        Call CallFields(Cmd_ALVC.Name)
    End Sub
    Private Sub Cmd_ALIC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ALIC.Click
        Call CallFields(Cmd_ALIC.Name)
    End Sub
    Private Sub Cmd_LAMX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_LAMX.Click
        Call CallFields(Cmd_LAMX.Name)
    End Sub
    Private Sub Cmd_LAMN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_LAMN.Click
        Call CallFields(Cmd_LAMN.Name)
    End Sub
    Private Sub Cmd_CMAS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_CMAS.Click
        Call CallFields(Cmd_CMAS.Name)
    End Sub
    Private Sub Cmd_ROOT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ROOT.Click
        Call CallFields(Cmd_ROOT.Name)
    End Sub
    Private Sub Cmd_RSMN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_RSMN.Click
        Call CallFields(Cmd_RSMN.Name)
    End Sub
    Private Sub Cmd_QA50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_QA50.Click
        Call CallFields(Cmd_QA50.Name)
    End Sub
    Private Sub Cmd_VPDA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_VPDA.Click
        Call CallFields(Cmd_VPDA.Name)
    End Sub
    Private Sub Cmd_VPDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_VPDB.Click
        Call CallFields(Cmd_VPDB.Name)
    End Sub
    Private Sub Cmd_PSGA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_PSGA.Click
        Call CallFields(Cmd_PSGA.Name)
    End Sub
    Private Sub Cmd_PSGB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_PSGB.Click
        Call CallFields(Cmd_PSGB.Name)
    End Sub
    Private Sub Cmd_SAND_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SAND.Click
        Call CallFields(Cmd_SAND.Name)
    End Sub
    Private Sub Cmd_CLAY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_CLAY.Click
        Call CallFields(Cmd_CLAY.Name)
    End Sub
    Private Sub Cmd_ORGM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ORGM.Click
        Call CallFields(Cmd_ORGM.Name)
    End Sub
    Private Sub Cmd_TBAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_TBAR.Click
        Call CallFields(Cmd_TBAR.Name)
    End Sub
    Private Sub Cmd_THLQ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_THLQ.Click
        Call CallFields(Cmd_THLQ.Name)
    End Sub
    Private Sub Cmd_THIC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_THIC.Click
        Call CallFields(Cmd_THIC.Name)
    End Sub
    ''' <summary>
    ''' Continue only closes the form; no save step runs on this path.
    ''' </summary>
    Private Sub Cmd_Continue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Continue.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Obj_Name is the Name of the clicked button, for example "Cmd_THIC". Because the method is
    ''' public, code outside the form can send a name in the same way.
    ''' </summary>
    Public Sub CallFields(ByVal Obj_Name As String)

    End Sub

    ''' <summary>
    ''' The Help form opens only when ShowHelp is true, but the button is disabled either way, so a
    ''' second click can't open Help twice.
    ''' </summary>
    Private Sub Cmd_Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Help.Click
        If Definition.Store.ShowHelp Then
            My.Forms.ParaMESH_Help.Show()
        End If
        ' Only Populate turns the button back on, and only while ShowHelp is true.
        Me.Cmd_Help.Enabled = False
    End Sub

#Region "Behaviour"

    ''' <summary>
    ''' Sets Help from Definition.Store.ShowHelp on each call, so a later call undoes the disabling
    ''' done in Cmd_Help_Click.
    ''' </summary>
    Public Sub Populate()
        If Definition.Store.ShowHelp Then
            Me.Cmd_Help.Enabled = True
        Else
            Me.Cmd_Help.Enabled = False
        End If
        Dim Box As Integer = Me.GRU_Store
    End Sub

    Private Sub Cmd_SaveFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SaveFiles.Click


    End Sub
    ''' <summary>
    ''' Pnl_ShowMore.Visible is the only toggle state, and the caption names the next action. With
    ''' the panel visible, a click hides it and sets "» Show More"; with it hidden, a click shows it
    ''' and sets "« Show Less".
    ''' </summary>
    Private Sub Cmd_ShowMore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMore.Click
        If Me.Pnl_ShowMore.Visible Then
            Me.Cmd_ShowMore.Text = "» Show More"
            Me.Pnl_ShowMore.Visible = False
        Else
            Me.Cmd_ShowMore.Text = "« Show Less"
            Me.Pnl_ShowMore.Visible = True
        End If
    End Sub
    Private Sub Cmd_RunMESH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_RunMESH.Click

    End Sub
    Private Sub Cmd_Preference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Preference.Click

    End Sub


#End Region

End Class
