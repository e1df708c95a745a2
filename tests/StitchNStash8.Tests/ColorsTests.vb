Imports System.Drawing

''' <summary>
''' The Colour palettes screen (frmColors), opened by the Colours button of the Fabrics screen.
''' </summary>
Public Class ColorsTests
    Implements IDisposable

    ''' <summary>
    ''' Tests the colour palettes screen that the Colours button of the fabrics screen opens. The
    ''' constructor opens the fabrics screen through a FabricsTests host, and InColors clicks
    ''' Colours and runs each test's body against the modal frmColors. AddPalette seeds
    ''' ColorPalettes records directly, so tests start from known data. The bodies drive the form's
    ''' controls and then check udtColor, udtFabric, the shown Messages and the stored records.
    ''' Every body ends by clicking Cancel or Done. Dispose passes cleanup to the host.
    ''' </summary>
    Private ReadOnly host As New FabricsTests
    Private f As frmFabrics

    Public Sub New()
        f = host.OpenFabrics()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Dispose()
    End Sub

    ''' <summary>A saved palette; slot i has code "C" &amp; i and the colour's name.</summary>
    Friend Shared Sub AddPalette(ByVal sName As String, ByVal ParamArray colours As Color())
        ' The list alternates column names and values. For AddPalette("Blues", Navy, SkyBlue),
        ' NumColors is 2, and slots 0 and 1 hold the ARGB integer, the codes "C0" and "C1", and
        ' the names "Navy" and "SkyBlue".
        Dim oFields As New List(Of Object) From {"Name", sName, "NumColors", colours.Length}
        For i As Integer = 0 To colours.Length - 1
            oFields.AddRange({"Color" & i, colours(i).ToArgb, "ColorCode" & i, "C" & i, "ColorName" & i, colours(i).Name})
        Next
        InsertRecord("ColorPalettes", oFields.ToArray)
    End Sub

    Private Sub InColors(ByVal body As Action(Of frmColors))
        FabricsTests.InModal(Of frmColors)(Sub() f.btnColors.PerformClick(), body)
    End Sub

    ''' <summary>
    ''' Setting Text alone is not enough. The tests expect the count to be checked and applied only
    ''' when OnLeave is raised, as when focus leaves the box.
    ''' </summary>
    Private Shared Sub SetNumColors(ByVal c As frmColors, ByVal sNum As String)
        c.txtNumColors.Text = sNum
        FabricsTests.Raise(c.txtNumColors, "OnLeave")
    End Sub

    <Fact>
    Public Sub Open_ListsTheSavedPalettes_AndBuildsTheSlots()
        AddPalette("Reds", Color.Red)
        AddPalette("Blues", Color.Navy)
        InColors(Sub(c)
                     ' Reds was added before Blues, so the list is sorted by name rather than kept
                     ' in insertion order.
                     Assert.Equal({"Blues", "Reds"}, c.lstPalettes.Items.Cast(Of String))
                     ' The form's slot controls must be the same instances as the shared cboColor,
                     ' txtColorCodes and txtColorNames arrays, here checked at index 3.
                     Assert.Same(c.cboColor3, cboColor(3))
                     Assert.Same(c.txtCode3, txtColorCodes(3))
                     Assert.Same(c.txtName3, txtColorNames(3))
                     ClickItem(c.btnCancel)
                 End Sub)
    End Sub

    <Fact>
    Public Sub NumberOfColors_OneToTen_EnablesThatManySlots_ElseRefused()
        InColors(Sub(c)
                     SetNumColors(c, "3")
                     Assert.Equal(3, udtColor.NumColors)
                     Assert.True(c.cboColor2.Enabled AndAlso c.txtCode2.Enabled AndAlso c.txtName2.Enabled)
                     Assert.False(c.cboColor3.Enabled)
                     c.cboColor2.Color = Color.Teal
                     Assert.Equal(Color.Teal, udtColor.Color(2))

                     ' Both 11 and 0 fall outside 1 to 10. Each is refused with the same message,
                     ' the box is cleared and NumColors drops to 0.
                     SetNumColors(c, "11")
                     SetNumColors(c, "0")
                     Assert.Equal({"Please enter a number between 1 and 10.", "Please enter a number between 1 and 10."}, Messages)
                     Assert.Equal("", c.txtNumColors.Text)
                     Assert.Equal(0, udtColor.NumColors)
                     ClickItem(c.btnCancel)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SaveNew_SaveChanges_Open_New_Delete()
        Reply = 2
        InColors(Sub(c)
                     ClickItem(c.btnSave)
                     Assert.Equal("Please enter a name for the color palette.", Messages.Last)
                     c.txtName.Text = "Blues"
                     SetNumColors(c, "2")
                     c.cboColor0.Color = Color.Navy
                     c.cboColor1.Color = Color.SkyBlue
                     c.txtCode0.Text = "N1" : c.txtName0.Text = "Navy"
                     c.txtCode1.Text = "S1" : c.txtName1.Text = "Sky"
                     ClickItem(c.btnSave)
                     Assert.Equal({"Blues"}, c.lstPalettes.Items.Cast(Of String))
                     ' This second save changes the existing Blues palette. Reopening it below
                     ' shows "Light sky".
                     c.txtName1.Text = "Light sky"
                     ClickItem(c.btnSave)

                     ClickItem(c.btnNew)
                     Assert.Equal("", c.txtName.Text)
                     Assert.False(c.cboColor0.Enabled)
                     c.lstPalettes.SelectedIndex = 0
                     ClickItem(c.btnOpen)
                     Assert.Equal({"Blues", "2", "N1", "Navy", "S1", "Light sky"},
                                  {c.txtName.Text, c.txtNumColors.Text, c.txtCode0.Text, c.txtName0.Text, c.txtCode1.Text, c.txtName1.Text})
                     Assert.Equal(Color.SkyBlue.ToArgb, c.cboColor1.Color.ToArgb)

                     ClickItem(c.btnDelete)
                     Assert.Equal("This command cannot be undone. Delete color palette Blues?", Messages.Last)
                     Assert.Empty(c.lstPalettes.Items)
                     ClickItem(c.btnCancel)
                 End Sub)
        ' After the delete the table is empty, so Cancel does not restore the palette.
        Assert.Equal(0, GetRecordCount("ColorPalettes"))
    End Sub

    <Fact>
    Public Sub Save_RefusesASlotLeftUnpicked_AfterNewOrOpen()
        AddPalette("Blues", Color.Navy)
        Reply = 2
        InColors(Sub(c)
                     c.lstPalettes.SelectedIndex = 0
                     ClickItem(c.btnOpen)
                     SetNumColors(c, "2")
                     c.txtCode1.Text = "C1" : c.txtName1.Text = "Sky"
                     ClickItem(c.btnSave)

                     ' After New, slot 0 has a code and name but no picked colour, so this save is
                     ' refused as well and Greens is never stored.
                     ClickItem(c.btnNew)
                     c.txtName.Text = "Greens"
                     SetNumColors(c, "1")
                     c.txtCode0.Text = "G" : c.txtName0.Text = "Green"
                     ClickItem(c.btnSave)
                     ClickItem(c.btnCancel)
                 End Sub)
        Assert.Equal(2, Messages.Where(Function(m) m = "Please select the colors for the palette.").Count)
        udtColor.Name = "Blues"
        LoadColorRecord()
        Assert.Equal(1, udtColor.NumColors)
        Assert.False(CheckForRecord("ColorPalettes", "Greens"))
    End Sub

    <Fact>
    Public Sub Done_GivesTheSelectedPaletteWithItsOwnColors()
        AddPalette("Blues", Color.Navy, Color.SkyBlue)
        AddPalette("Reds", Color.Red)
        InColors(Sub(c)
                     ' Blues is opened, but Reds is selected before Done. The result must come
                     ' from the selected palette's own stored colours, not from the opened one.
                     c.lstPalettes.SelectedIndex = 0
                     ClickItem(c.btnOpen)
                     c.lstPalettes.SelectedIndex = 1
                     ClickItem(c.btnDone)
                 End Sub)
        Assert.Equal("Reds", udtFabric.ColorName)
        ' The fabric's colour text is code, hyphen, name and semicolon for each slot: "C0-Red;"
        ' for the single Reds slot.
        Assert.Equal("C0-Red;", f.txtColors.Text)
        Assert.Equal(Color.Red.ToArgb, f.picColor0.BackColor.ToArgb)
    End Sub

    <Fact>
    Public Sub Cancel_LeavesTheRecord_AndHelpOpens()
        AddPalette("Blues", Color.Navy)
        InColors(Sub(c)
                     ClickItem(c.btnHelp)
                     Assert.True(MyProject.Forms.frmHelp.Visible)
                     MyProject.Forms.frmHelp.Close()
                     c.lstPalettes.SelectedIndex = 0
                     ClickItem(c.btnOpen)
                     ClickItem(c.btnCancel)
                 End Sub)
        ' After Cancel no palette name reaches the fabric, its colour text stays empty and the
        ' first swatch stays white.
        Assert.True(String.IsNullOrEmpty(udtFabric.ColorName))
        Assert.Equal("", f.txtColors.Text)
        Assert.Equal(Color.White.ToArgb, f.picColor0.BackColor.ToArgb)
    End Sub

End Class
