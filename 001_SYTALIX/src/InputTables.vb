''' <summary>
''' Shows the input tables of the active model window, one tab per table in this order: model
''' data 0, extreme points 1, nodes 2, element nodes 3, elements 4, internal points 5, cells 6,
''' columns 7, surfaces 8, boundary conditions 9, run file 10, additional internal points 11. The
''' status bar of the main window opens the tabs by these indices.
''' </summary>
Public Class InputTables

    ''' <summary>
    ''' Rebinds on every showing and activation, so the tables follow the model window that is
    ''' active now.
    ''' </summary>
    Private Sub InputTables_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Dim model As New DataTable("Model")
        model.Columns.Add("Item")
        model.Columns.Add("Value")
        model.Rows.Add("Title 1", childform.TITLE1)
        model.Rows.Add("Title 2", childform.TITLE2)
        model.Rows.Add("Gauss points", childform.NGAUSS)
        model.Rows.Add("Thickness T", childform.T)
        model.Rows.Add("Poisson's ratio", childform.XNU)
        model.Rows.Add("Modulus of elasticity", childform.Ee)
        model.Rows.Add("Uniform load Q", childform.Q)
        model.Rows.Add("Solution flag", childform.ISOLVER)
        model.Rows.Add("Extreme points", childform.NEX)
        model.Rows.Add("Nodes", childform.N)
        model.Rows.Add("Elements", childform.NE)
        model.Rows.Add("Internal points", childform.L)
        model.Rows.Add("Cells", childform.NCELLS)
        model.Rows.Add("Columns", childform.NCOLS)
        DataGridView1.DataSource = model

        Dim ds As SYTALIXDataSet = childform.MyDataset
        DataGridView2.DataSource = ds.Extreme_Points
        DataGridView3.DataSource = ds.Nodes
        DataGridView4.DataSource = ds.Elements_Nodes
        DataGridView5.DataSource = ds.Element_Connectivity
        DataGridView6.DataSource = ds.Internal_points
        DataGridView7.DataSource = ds.Cells
        DataGridView8.DataSource = ds.Columns
        DataGridView9.DataSource = ds.Surfaces
        DataGridView10.DataSource = ds.Boundary_Conditions
        DataGridView11.DataSource = ds.Run_File
        DataGridView12.DataSource = ds.Additional_Internal_Points
        Me.Text = "Input Tables - " & childform.Text
    End Sub
End Class
