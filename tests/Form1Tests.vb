Imports System.IO
Imports Xunit

''' <summary>
''' Each test starts its own form through StartForm, which fails the test on any message box shown
''' while loading unless a list is passed to collect it.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartShowsTheBlacksmithingSheet()
        Using form As Form1 = StartForm()
            Assert.Equal("Tree of Life - Resource Calculator v3.0", form.Text)
            Assert.Equal("Blacksmithing", TOLCalculator.pSelection)
            Assert.Equal("Select a Recipe", form.ComboBox1.Text)
            Assert.Equal(5, form.ComboBox1.Items.Count)
            ' Sorting makes this check ignore the order in which the list view was filled.
            Assert.Equal({"Coal", "Iron Ore", "Leather", "Wood"}, form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
            ' Or evaluates every operand, so all four credit controls must be off.
            Assert.False(form.PicHolder.Visible Or form.lblMsg.Visible Or form.Button2.Visible Or form.tmrScroll.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ProfessionButtonsLoadTheirSheets()
        Using form As Form1 = StartForm()
            For Each button As Button In {form.Blacksmithing_btn, form.Tinkering_btn, form.Tailoring_btn, form.Farming_btn, form.Ranching_btn, form.Carpentry_btn, form.Cooking_btn}
                ' A stale line is added before each click so the Empty check below shows that the
                ' click clears the results.
                form.ListBox1.Items.Add("old result")
                Assert.Empty(Messages(AddressOf button.PerformClick))
                Assert.Equal(button.Text, form.Label3.Text)
                Assert.Equal("Select a Recipe", form.ComboBox1.Text)
                Assert.Empty(form.ListBox1.Items)
            Next
            form.Tinkering_btn.PerformClick()
            ' The selection name differs from the label, which takes the button's text.
            Assert.Equal("Tinkerer", TOLCalculator.pSelection)
            Assert.Equal({"Copper Ore", "Tin Ore", "Wood"}, form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.False(form.Fishing_btn.Enabled Or form.Buffs_btn.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateListsResourcesForTheQuantity()
        Using form As Form1 = StartForm()
            Assert.Equal({"TOLCalculator: You need to select a recipe before you can calculate"}, Messages(AddressOf form.Button1.PerformClick))
            ' Recipe 3 with quantity 3 gives 6 Iron Ore, 3 Coal and 12 Horseshoes, so one unit
            ' takes 2 ore and 1 coal and makes 4.
            form.ComboBox1.SelectedIndex = 3
            form.TextBox1.Text = "3"
            form.Button1.PerformClick()
            Assert.Equal({"You will need 6 Iron Ore", "You will need 3 Coal", "", "To make 12 Horseshoes.", "And you must be level 3", "To make it by Anvil", ""}, form.ListBox1.Items.Cast(Of String))
            ' An empty quantity is expected to count as 0, giving zero for every amount.
            form.TextBox1.Text = ""
            form.Button1.PerformClick()
            Assert.Equal({"You will need 0 Iron Ore", "You will need 0 Coal", "", "To make 0 Horseshoes."}, form.ListBox1.Items.Cast(Of String).Take(4))
        End Using
    End Sub

    <Fact>
    Public Sub QuantityBoxTakesOnlyDigits()
        Using form As Form1 = StartForm()
            ' The keys are a digit, backspace (8), a letter and a minus sign.
            For Each key As Char In "5" & ChrW(8) & "a-"
                Dim e As New KeyPressEventArgs(key)
                Raise(form.TextBox1, "OnKeyPress", e)
                ' Handled set to True means the box drops the key, so only the letter and the
                ' minus are expected to be refused.
                Assert.Equal(key = "a"c Or key = "-"c, e.Handled)
            Next
            Raise(form.TextBox1, "OnClick")
            Assert.Equal(form.TextBox1.Text.Length, form.TextBox1.SelectionLength)
            form.ListBox1.Items.Add("old result")
            ' Button1 is disabled and a stale result added so this check shows that clicking the
            ' recipe list resets the quantity to 1, enables Button1 and clears the results.
            form.Button1.Enabled = False
            Raise(form.ComboBox1, "OnClick")
            Assert.Equal("1", form.TextBox1.Text)
            Assert.True(form.Button1.Enabled)
            Assert.Empty(form.ListBox1.Items)
        End Using
    End Sub

    <Fact>
    Public Sub CentreButtonsSwitchTheLookupPanel()
        Using form As Form1 = StartForm()
            form.Button4.PerformClick()
            Assert.True(form.Panel2.Visible)
            form.Button3.PerformClick()
            Assert.False(form.Panel2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ResourceLookupListsTheRecipesUsingIt()
        Using form As Form1 = StartForm()
            form.Button4.PerformClick()
            ' Wood is selected before the click is raised, so the lookup has an item to report on.
            form.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Wood").Selected = True
            Assert.Equal({"Resource Center Lookup: The following recipes contain Wood" & vbNewLine & vbNewLine & "Iron Sword" & vbNewLine & "Iron Shield" & vbNewLine},
                         Messages(Sub() Raise(form.ListView1, "OnClick")))
        End Using
    End Sub

    <Fact>
    Public Sub CreditsRollWrapAndClose()
        Using form As Form1 = StartForm()
            Raise(form.PictureBox2, "OnClick")
            Assert.True(form.PicHolder.Visible And form.lblMsg.Visible And form.Button2.Visible And form.tmrScroll.Enabled)
            ' The credits start with the label's top at the holder's height, just below the
            ' visible area.
            Assert.Equal(form.PicHolder.Height, form.lblMsg.Top)
            ' Each tick moves the label up by one pixel.
            Raise(form.tmrScroll, "OnTick")
            Assert.Equal(form.PicHolder.Height - 1, form.lblMsg.Top)
            ' Once the label is wholly above the holder, the next tick puts it back at the bottom.
            form.lblMsg.Top = -form.lblMsg.Height
            Raise(form.tmrScroll, "OnTick")
            Assert.Equal(form.PicHolder.Height, form.lblMsg.Top)
            form.Button2.PerformClick()
            Assert.False(form.PicHolder.Visible Or form.lblMsg.Visible Or form.Button2.Visible Or form.tmrScroll.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MissingSheetIsShownAndTheProgramGoesOn()
        Dim said As New List(Of String)
        ' The workbook is expected to have no Fishing sheet, so the stub adapter's DataException,
        ' naming 'Fishing$', should appear once and be collected here rather than failing the
        ' test.
        Using form As Form1 = StartForm("Fishing", said)
            Assert.Contains("Fishing$", Assert.Single(said))
            Assert.True(form.Visible)
            Assert.Empty(form.ListView1.Items)
        End Using
    End Sub

    <Fact>
    Public Sub TailoringOffersAnUpdateAndReportsAnUnreadableLocation()
        Dim deployment As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "deployment.txt")
        ' The update folder offers version 2.0 and holds new.txt, a file Update would copy beside
        ' the program.
        Dim updates As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "TOLCalculator.updates")).FullName
        File.WriteAllText(Path.Combine(updates, "deployment.txt"), "version=2.0" & vbLf & "updatelocation=" & updates)
        File.WriteAllText(Path.Combine(updates, "new.txt"), "")
        Try
            Using form As Form1 = StartForm()
                ' The deployment file is written only after the form has started, so loading
                ' doesn't see it; 1.0 is below the offered 2.0, and no minimum version is given,
                ' so the update is offered but not required.
                File.WriteAllText(deployment, "version=1.0" & vbLf & "updatelocation=" & updates)
                ' Messages closes the prompt instead of accepting it, and the next line checks
                ' that nothing was copied.
                Assert.Equal({"Update Available: An update is available. Would you like to update the application now?"}, Messages(AddressOf form.Tailoring_btn.PerformClick))
                Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(deployment), "new.txt")))
                Assert.Equal("Tailoring", form.Label3.Text)

                ' A folder that doesn't exist makes reading its deployment file throw an
                ' IOException, which the stub rethrows as DeploymentDownloadException; the box is
                ' expected to have an empty caption.
                File.WriteAllText(deployment, "version=1.0" & vbLf & "updatelocation=" & Path.Combine(updates, "missing"))
                Assert.StartsWith(": The new version of the application cannot be downloaded at this time.", Assert.Single(Messages(AddressOf form.Tailoring_btn.PerformClick)))
            End Using
        Finally
            ' Removing the deployment file keeps the other tests from seeing a deployment.
            File.Delete(deployment)
            Directory.Delete(updates, True)
        End Try
    End Sub
End Class
