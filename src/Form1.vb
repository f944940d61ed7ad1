Imports System.Data.OleDb
Imports System.IO
Imports System.Deployment.Application
''' <summary>
''' One worksheet per profession is loaded into the grid. Column 0 is the item name, 1 the required
''' level, 2 where it is made, 3 how many one craft yields, and every column from 4 on is a resource
''' amount.
''' </summary>
Public Class Form1
    'Code for the clicking of the Calculator Button
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        'Clears Listbox1 and sets the display member of ComboBox1
        ListBox1.Items.Clear()
        ' The sheet must have a column named "Item" for the drop-down to show recipe names.
        ComboBox1.DisplayMember = "Item"

        'Gets the recipe row that is currently selected
        Dim row As DataGridViewRow = DataGridView1.CurrentRow


        'Ensures that a recipe has been selected
        If row.Index = 0 Then

            ' Row 0 counts as no selection, so the first row of a sheet is never calculated.
            MsgBox("You need to select a recipe before you can calculate")
            Exit Sub
        Else

            ' Being a Byte, the counter limits a sheet to 256 columns.
            Dim cnt As Byte

            'Variable cnt from 4 to the last Column Count -1
            For cnt = 4 To DataGridView1.Columns.Count - 1
                ' A resource is listed only when its amount is not "0".
                If row.Cells(cnt).Value.ToString <> "0" Then
                    'Multiplies the quantity in the text box by the amount in the cell of this column
                    Dim amount As String = Val(TextBox1.Text) * Val(row.Cells(cnt).Value.ToString)
                    'Adds the amount together with the name of the resource (the column header)
                    ListBox1.Items.Add("You will need " & amount & " " & DataGridView1.Columns(cnt).HeaderText)
                End If
            Next
        End If
        'Output in the Listbox
        ListBox1.Items.Add("")
        ' Quantity times yield, e.g. a quantity of 5 with 2 in column 3 gives "To make 10 ...s."
        ListBox1.Items.Add("To make " & Val(TextBox1.Text) * CDbl(row.Cells(3).Value.ToString) & " " & ComboBox1.Text & "s.")
        ListBox1.Items.Add("And you must be level " & row.Cells(1).Value.ToString)
        ListBox1.Items.Add("To make it by " & row.Cells(2).Value.ToString)
        ListBox1.Items.Add("")

    End Sub


    ''' <summary>
    ''' Checks for a ClickOnce update and installs it while the form waits.
    ''' </summary>
    Private Sub InstallUpdateSyncWithInfo()
        Dim info As UpdateCheckInfo = Nothing

        ' When not deployed through ClickOnce, nothing is checked and no message is shown.
        If (ApplicationDeployment.IsNetworkDeployed) Then
            Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment

            Try
                info = ad.CheckForDetailedUpdate()

            Catch dde As DeploymentDownloadException
                MessageBox.Show("The new version of the application cannot be downloaded at this time. " & ControlChars.Lf & ControlChars.Lf & "Please check your network connection, or try again later. Error: " & dde.Message)
                Return
            Catch ioe As InvalidOperationException
                MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " & ioe.Message)
                Return
            End Try

            ' info is set here, because both failed checks return above.
            If info.UpdateAvailable Then
                Dim doUpdate As Boolean = True

                ' Optional updates ask first; required ones install without asking.
                If Not info.IsUpdateRequired Then
                    Dim dr As DialogResult = MessageBox.Show("An update is available. Would you like to update the application now?", "Update Available", MessageBoxButtons.OKCancel)

                    If Not (System.Windows.Forms.DialogResult.OK = dr) Then
                        doUpdate = False
                    End If
                Else
                    ' Display a message that the app MUST reboot. Display the minimum required version.
                    MessageBox.Show("This application has detected a mandatory update from your current " &
                        "version to version " & info.MinimumRequiredVersion.ToString() &
                        ". The application will now install the update and restart.",
                        "Update Available", MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
                End If

                If doUpdate Then
                    Try
                        ad.Update()
                        MessageBox.Show("The application has been upgraded, and will now restart.")
                        ' The update applies only to the next launch, so the app restarts to use
                        ' it.
                        Application.Restart()
                    Catch dde As DeploymentDownloadException
                        MessageBox.Show("Cannot install the latest version of the application. " & ControlChars.Lf & ControlChars.Lf & "Please check your network connection, or try again later.")
                        Return
                    End Try
                End If
            End If
        End If
    End Sub
    'Startup Code for Form

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Hides the column headers of the grid
        DataGridView1.ColumnHeadersVisible = False

        'Formats the Current Form Loaded
        Threading.Thread.Sleep(3000)
        Me.WindowState = FormWindowState.Normal

        'Make sure both Credits and All it's Contents are Invisible On Load Up
        PicHolder.Visible = False
        lblMsg.Visible = False
        Button2.Visible = False
        tmrScroll.Enabled = False
        Panel3.Visible = False


        Me.Text = "Tree of Life - Resource Calculator v3.0"
        Me.MaximizeBox = False
        Me.MinimizeBox = True
        Me.CenterToParent()


        'Startup Code for defining pSelection (which is Blacksmithing)
        If pSelection = vbNullString Then pSelection = "Blacksmithing"
        ' pSelection gets a default before the first load, so the query names a sheet.
        LoadData()
    End Sub

    'Main Code that serves the Process of the Main Program
    Private Sub LoadData()
        'Master String used to Search and Load the Data from our Excel Sheet
        Dim strSql As String = "select * from ["
        ' "Name$" is how Jet addresses a worksheet, so pSelection must equal a sheet name in
        ' Tol.xls.
        strSql = strSql & pSelection & "$]"

        If pSelection = vbNullString Then pSelection = "Blacksmithing"

        'Creates a Variable that Holds the Address to our executable or Installation File
        'Makes a variable that searches for the current execute file
        Dim assemblyInfo = System.Reflection.Assembly.GetExecutingAssembly
        'Declare the File of the Assembly
        Dim fi As New FileInfo(assemblyInfo.Location)
        'Then be used in a string
        Dim absolute_pathexe As String = Path.Combine(fi.DirectoryName, "")

        'Error Handling For Loading Up the Data
        Try
            'Main code to load up the Database, Defines Values from the Excel Database Tol.xls
            Dim cnn As New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & absolute_pathexe & "\Tol.xls; Extended Properties='Excel 8.0;IMEX=1'")

            'Code that utilizes Ole to Connect to the Database and Load the Data of the above search
            Dim da As New OleDbDataAdapter(strSql, cnn)
            'Maps the loaded Table to the TestTable Name
            da.TableMappings.Add("Table", "TestTable")

            'Empty Content/Variable/Placeholder ds
            Dim ds As New DataTable
            'Code to Fill the Table ds with the Values Previously Defined
            da.Fill(ds)
            'Code that Defines that the Grid Data Source will be from the Table ds
            DataGridView1.DataSource = ds
            'Again in the Code code to define the Source of the Data to the Value in Table ds
            ComboBox1.DataSource = ds
            'Displays the Item Column Sheet in its entirety
            ComboBox1.DisplayMember = "Item"
            'Defines we automatically close the access to and from the Database
            cnn.Close()

        Catch ex As Exception
            'Shows the Complete Error Code
            MsgBox(ex.ToString)

        End Try

        'Initial Code for definitions of the List View
        With ListView1
            ' Only the Details view shows the column headers.
            .View = View.Details
            .FullRowSelect = True
            .Sorting = Windows.Forms.SortOrder.Ascending
        End With
        'Calls and invokes another Sub Procedure both do two completely different things and in different areas for the purpose of our program Reference: UpdateResources
        UpdateResources()

    End Sub

    ''' <summary>
    ''' Each profession button follows the same pattern: set the sheet name, reload the grid and
    ''' resource list, then set the heading.
    ''' </summary>
    Private Sub Blacksmithing_btn_Click(sender As Object, e As EventArgs) Handles Blacksmithing_btn.Click
        'Code that basically works just by clicking the selected tab Reference my comment in Load up  sub
        ListBox1.Items.Clear()
        'Defines pSelection (with this action as Blacksmithing this makes it so) as Blacksmithing
        pSelection = "Blacksmithing"
        'Runs and calls the Sub code of LoadData
        LoadData()
        'Loads the Label Previously Defined
        'Note: Label has Text attribute Blacksmithing as its default option
        Label3.Text = "Blacksmithing"
    End Sub

    Private Sub Tinkering_btn_Click(sender As Object, e As EventArgs) Handles Tinkering_btn.Click
        ListBox1.Items.Clear()
        ' The sheet is "Tinkerer" while the heading reads "Tinkering".
        pSelection = "Tinkerer"
        LoadData()
        Label3.Text = "Tinkering"
    End Sub

    Private Sub RollCredits()
        PicHolder.Visible = True
        lblMsg.Visible = True
        Button2.Visible = True
        ' 30 ms per tick, one pixel per tick, so roughly 33 pixels a second.
        tmrScroll.Interval = 30
        tmrScroll.Enabled = True

        ' The credits start just below the visible area and scroll up into it.
        lblMsg.Top = PicHolder.Height
        Panel3.Visible = True
    End Sub

    Private Sub Tailoring_btn_Click(sender As Object, e As EventArgs) Handles Tailoring_btn.Click
        ListBox1.Items.Clear()
        pSelection = "Tailoring"
        LoadData()
        Label3.Text = "Tailoring"
    End Sub
    Private Sub Farming_btn_Click(sender As Object, e As EventArgs) Handles Farming_btn.Click
        ListBox1.Items.Clear()
        pSelection = "Farming"
        LoadData()
        Label3.Text = "Farming"
    End Sub

    Private Sub Ranching_btn_Click(sender As Object, e As EventArgs) Handles Ranching_btn.Click
        ListBox1.Items.Clear()
        pSelection = "Ranching"
        LoadData()
        Label3.Text = "Ranching"
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub ComboBox1_Click(sender As Object, e As EventArgs) Handles ComboBox1.Click
        'Removes and resets the Grey Button and clears on selection of the Drop down
        Button1.Enabled = True
        ' The quantity box starts as "Quantity", so it is reset to a number the calculation can
        ' multiply.
        TextBox1.Text = "1"
        ListBox1.Items.Clear()
    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click
        TextBox1.SelectAll()
    End Sub

    Private Sub Carpentry_btn_Click(sender As Object, e As EventArgs) Handles Carpentry_btn.Click
        ListBox1.Items.Clear()
        pSelection = "Carpentry"
        LoadData()
        Label3.Text = "Carpentry"
    End Sub
    ''' <summary>
    ''' The grid must already be bound, since the list is built from its columns.
    ''' </summary>
    Private Sub UpdateResources()
        'Loads the List (Note: It's written as List, but visually displayed as a Table.) with the Resource names (the column headers) as text and the column Index
        ListView1.Items.Clear()
        Dim i As Integer

        For i = 4 To DataGridView1.Columns.Count - 1
            ' The column index goes into a second, zero-width column so a click can find the
            ' resource column again.
            ListView1.Items.Add(New ListViewItem({DataGridView1.Columns(i).HeaderText, DataGridView1.Columns(i).Index}))
        Next

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        'Actual Entrance Code to the Credits Function, we see that on picture click, load the Banana Sounds and add the entry/bridge to the roll credits Sub
        My.Computer.Audio.Play(My.Resources.Banana, AudioPlayMode.Background)
        RollCredits()

    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        'Defined Variable productName (As any kind of STR/Letter or # in combination) 
        Dim productname As String, index As Integer
        'Product name is within the Item Column and the Index Column is in Column 1, converted to integer form
        productname = ListView1.SelectedItems(0).Text
        ' The index is the grid column of the chosen resource.
        index = CInt(ListView1.SelectedItems(0).SubItems(1).Text)

        'Defines the y ordinate as 0 for the next few lines of code..
        Dim y As Integer = 0
        'Defines that the empty variable str to hold the value of "The following recipes contain " Then New Line add the Label  of the item we want to search  (E.g Item: Stone) 
        Dim str As String = "The following recipes contain " & productname & vbNewLine & vbNewLine
        'Runs through the rows and picks every recipe whose value in the resource column is anything other than (0)
        For y = 1 To DataGridView1.RowCount - 2
            ' Rows run from 1 to RowCount - 2, leaving out row 0 and the grid's trailing new-entry
            ' row, whose cells hold no value.
            If DataGridView1.Rows(y).Cells(index).Value.ToString <> "0" Then
                'Then the End result will be str equals str & the recipe name in row y then New Line.
                str = str & DataGridView1.Rows(y).Cells(0).Value.ToString & vbNewLine

            End If


        Next
        'Message box with the defined variable Str with the Title Resource Center Lookup
        MsgBox(str, , "Resource Center Lookup")


    End Sub

    Private Sub tmrScroll_Tick(sender As Object, e As EventArgs) Handles tmrScroll.Tick
        'Tick calculates the Credits to roll upwards until it disappears 
        If lblMsg.Top > 0 - lblMsg.Height Then
            ' With the designer sizes, 858 high in a 253 frame, one pass takes about 1111 ticks,
            ' roughly 33 seconds.
            lblMsg.Top = lblMsg.Top - 1
        Else
            ' Once fully above the frame, the credits wrap to the bottom and play again.
            lblMsg.Top = PicHolder.Height
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PicHolder.Visible = False
        lblMsg.Visible = False
        Button2.Visible = False
        ' The timer is stopped as well as hidden, so it does not keep ticking after the credits
        ' close.
        tmrScroll.Enabled = False
        Panel3.Visible = False
    End Sub

    Private Sub Cooking_btn_Click(sender As Object, e As EventArgs) Handles Cooking_btn.Click
        ListBox1.Items.Clear()
        pSelection = "Cooking"
        LoadData()
        Label3.Text = "Cooking"
    End Sub

    Private Sub CheckForUpdate_Click(sender As Object, e As EventArgs) Handles Tailoring_btn.Click
        InstallUpdateSyncWithInfo()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Panel2, the resource lookup, lies over the recipe controls; hiding it shows them again.
        Panel2.Visible = False
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Panel2.Visible = True
    End Sub

    Private Sub PicHolder_Click(sender As Object, e As EventArgs) Handles PicHolder.Click

    End Sub
End Class
