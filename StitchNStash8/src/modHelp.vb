''' <summary>
''' Builds a complete HTML help page for one topic and writes it to the file named by gsHelpHTML.
''' GenerateHelpHTML clears the shared sBodyText buffer and appends the document head, logo and
''' table heading. It then hands the buffer to GetHelpItem, which adds the topic heading, text rows,
''' bullet lists and screenshots for the matching topic. After that it closes the table, footer and
''' document and saves the result. Every fragment is appended to the module-level sBodyText in call
''' order, so the page layout is exactly the order of the calls. Screenshots go through
''' PlaceHelpImageBelow, which writes straight into that same field and scales any image wider than
''' 700 pixels down to 700.
''' </summary>
Module modHelp
   ''' <summary>
   ''' Page buffer shared by every method in this module. Each helper appends its markup to the end
   ''' of it, and it keeps the previous page's text until GenerateHelpHTML empties it.
   ''' </summary>
   Private sBodyText As String
   ''' <summary>
   ''' Caption for the next screenshot. GetHelpItem resets it to empty for each topic and some
   ''' topics set it. An empty value means PlaceHelpImageBelow writes no caption row.
   ''' </summary>
   Private sCaption As String
   ''' <summary>
   ''' Relative style sheet path handed to InsertHTMLHeadHTML together with the page title when the
   ''' document head is written.
   ''' </summary>
   Private ReadOnly sCSSFile As String = "css\help.css"

   ''' <summary>
   ''' Column span for the table heading and for every bullet list row, so they stretch across the
   ''' whole table. PlaceHelpImageBelow writes the same value as a literal "3" in its cells, so the
   ''' two must change together.
   ''' </summary>
   Private ReadOnly sColSpan As String = "3"

   ''' <summary>
   ''' Builds the page for one topic and saves it, replacing whatever gsHelpHTML held before. The
   ''' steps must run in this order because each one appends to sBodyText: head, logo, table
   ''' heading, topic body, then the closing table, footer and document tags. Any topic string is
   ''' accepted; a topic with no matching case gets the fallback page from GetHelpItem.
   ''' </summary>
   Friend Sub GenerateHelpHTML(ByVal sHelpItem As String)
      ' Wrapper sub for all of the Stash Help items and images.
      sBodyText = String.Empty ' Empty the body text

      ' Starts the document with its head, the page title and the style sheet path, before any
      ' visible content.
      InsertHTMLHeadHTML("Stitch-n-Stash Help", sCSSFile, sBodyText) ' Add the HTML and CSS header info
      PlaceLogoImageHTML(sBodyText) ' Insert the SNS logo
      ' Opens the table that all of GetHelpItem's rows go into. EndHTMLTableHTML closes it, so
      ' every row added in between sits inside this one table.
      InsertTableHeadingHTML("Stitch-n-Stash Help", gsBlueDivider, sColSpan, sBodyText)

      ' The module field itself is passed ByRef, so GetHelpItem's parameter and the field refer to
      ' the same storage. Rows written through the parameter and images that PlaceHelpImageBelow
      ' appends directly to the field therefore end up in one string, in call order.
      GetHelpItem(sHelpItem, sBodyText)

      ' Closes the help table, so the footer that follows is appended after the table's closing
      ' markup.
      EndHTMLTableHTML(sBodyText)
      InsertHelpFooterHTML(sBodyText)

      ' Close the document tag
      EndHTMLDoc(sBodyText)

      ' False opens the file for overwrite rather than append, so after each call the file holds
      ' only the current page. The file is created if it does not exist yet.
      Dim sw As New System.IO.StreamWriter(gsHelpHTML, False)
      Try
         ' The whole page is written in a single call, followed by one line break.
         sw.WriteLine(sBodyText)
      Finally
         ' Runs even if WriteLine throws, which releases the file handle so the next help request
         ' can open the file again.
         sw.Dispose()
      End Try

   End Sub

   ''' <summary>
   ''' Appends the heading and body for one topic. The topic string is compared against fixed
   ''' literals, and a few pairs of topics share one body. A case may add text rows, bullet lists
   ''' and inline screenshots, and it may leave one last image path in sImage, which is placed once
   ''' after the Select. Trace for "Back Up Files": heading, intro row, four bullets,
   ''' HomeScreenFolder.png with the caption "Folder on Home Screen", then after the Select
   ''' foldersbackup.png with "Back Up Files Location".
   ''' </summary>
   Friend Sub GetHelpItem(ByVal sHelpItem As String, ByRef sBodyText As String)
      ' Stays empty for topics that set no image. File.Exists returns False for an empty path, so
      ' the closing PlaceHelpImageBelow call then adds nothing.
      Dim sImage = ""
      ' Folder holding every help screenshot. Each case adds a backslash and a file name to it by
      ' plain concatenation, so gsSystemPath is used exactly as given.
      Dim sImagesPath As String = gsSystemPath & "\Help\Images\Index"
      ' Cleared so a caption from an earlier topic does not carry into this page. Within a topic,
      ' a caption stays in effect for every later image until the case changes it.
      sCaption = ""

      ' The heading is the raw topic string, so an unmatched topic still appears as the page
      ' heading above the fallback prompt.
      InsertHelpH1(sHelpItem, sBodyText)

      ' Where a case assigns sImage does not change the layout. The final value is rendered only
      ' by the call after End Select, below all of that case's text and lists.
      Select Case sHelpItem

         ' One text row followed by the home screen image. The image path is set before the row
         ' but is drawn after it.
         Case "Stitch-n-Stash"
            sImage = sImagesPath & "\HomeScreen.png"
            InsertHelpRow("The Welcome screen provides links to all program functions, technical support, and updates.", sBodyText)

         ' No image is set here, so this page is text rows and one bullet list only.
         Case "Technical Support"
            InsertHelpRow("As a registered user, you are entitled to technical support provided free of charge.", sBodyText)
            InsertHelpRow("We would greatly appreciate that you take the time to contact us before you become frustrated.  We can often solve the problem in a matter of minutes.  We are definitely here to help you!", sBodyText)
            InsertHelpRow("Available support methods include:", sBodyText)
            ' Each bullet list is opened and closed inside the same case, so no list row is still
            ' open when later rows or images are appended.
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Telephone support: 555.010.0199 (all other international customers)", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "E-mail support: support@sewingsoftware.example ", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, ">Website: www.sewingsoftware.example", sBodyText)
            EndBulletListRowHTML(sBodyText)

         ' The single screenshot for this topic gets the "Program Settings" caption through the
         ' call after the Select.
         Case "System Tools"
            sImage = sImagesPath & "\HomeScreenSettings.png"
            sCaption = "Program Settings"
            InsertHelpRow("System Tools provides access to the back up utility, program updates, and product deactivation.", sBodyText)

         ' Both topic names render the same page. The first screenshot and its caption are placed
         ' here; sImage and sCaption are then replaced, so the second screenshot and its different
         ' caption come from the closing call.
         Case "Back Up Files", "Restore Files"
            InsertHelpRow("The program automatically backs up the databases and folders that house your measurement charts, settings, and pattern files each time you exit the program.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To access the back up folder, click the <span class=""txt-dkbluebold"">FOLDER</span> button on the <span class=""txt-dkbluebold"">HOME</span> screen top panel.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\StitchNStash</span> folder will open BEHIND the program folders window.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To restore the back up files, open Windows File Manager or Computer and browse to the <span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\StitchNStash</span> folder.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Copy and paste the files into the C:\StitchNStash8 folder making certain to replace the existing folders and files.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\HomeScreenFolder.png"
            sCaption = "Folder on Home Screen"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\foldersbackup.png"
            sCaption = "Back Up Files Location"

         ' The Updates screenshot is set first but appears below the explanatory row.
         Case "Program Updates"
            sImage = sImagesPath & "\Updates.png"
            InsertHelpRow("Stitch-n-Stash automatically checks for new updates if you have an internet connection.  If it detects a new update, you will be prompted to download and install the update.  If you choose to install the update later, you can access the update by launching the program and choosing System Tools from the Welcome screen.  Click on the Updates tab.", sBodyText)

         ' Both topic names share this page: one text row, four bullets, and the activation
         ' screenshot drawn by the closing call.
         Case "Product Activation", "Moving to New Computer"
            sImage = sImagesPath & "\Activation.png"
            InsertHelpRow("The Product Activation screen provides access to all product activation functions including activating new modules and libraries, moving your program to a new computer, and generating an RMA # to return your program for a refund if you are within the guarantee time period.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Launch Stitch-n-Stash, click on Program Help, and then click on Product Activation.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To activate new modules or libraries, enter your Product Key and press Activate.  If your computer is not connected to the internet, you will need to follow the on-screen instructions for activating manually via telephone or email.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To move Stitch-n-Stash to a new computer, click on the Move to New Computer tab. Enter your Product Key and press the Lock button.  Install the program on your new computer and use the Product Key to activate it.  ", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "NOTE: Once you have locked your program, it cannot be unlocked on the same computer without reinstalling.", sBodyText)
            EndBulletListRowHTML(sBodyText)

         ' Two text rows and nine bullets, then three screenshots with no caption because sCaption
         ' stays empty in this case. The first two are placed inline and the third by the closing
         ' call.
         Case "Upgrade Wizard"
            InsertHelpRow("The Stitch-n-Stash Upgrade Wizard copies the database and images from Stitch-n-Stash v7 to Stitch-n-Stash v8.", sBodyText)
            InsertHelpRow("We highly recommend you complete the steps in the order listed below to ensure that your data is upgraded correctly.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Download and install the final Stitch-n-Stash v7 update.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Back up the Stitch-n-Stash v7 SNS.sdf file and the Embroidery, Equipment, Fabrics, Notions, Patterns, Projects, Publications, Projects, Sources, and Stash folders in the root Stitch-n-Stash folder.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Run the Stitch-n-Stash v7 to v7 Upgrade Wizard BEFORE adding new entries to Stitch-n-Stash v8.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To run the Stitch-n-Stash Upgrade Wizard, launch the Stitch-n-Stash v8 Upgrade Wizard from the Settings screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Be certain Stitch-n-Stash v7 is closed prior to running the Stitch-n-Stash Upgrade Wizard.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Browse to select the location of the Stitch-n-Stash v7 program, if different from C:\StitchNStash2.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired items and press the Upgrade button.  Depending upon the amount of data, this process may take several minutes.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "After running the Upgrade Wizard, launch Stitch-n-Stash v8 and review your data and images BEFORE adding new items to Stitch-n-Stash v8.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Contact Technical Support if there are any issues with upgrading your data and patterns from Stitch-n-Stash v7 to Stitch-n-Stash v8 prior to adding new items in Stitch-n-Stash v8.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\UpgradeWizard1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\UpgradeWizard2.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\UpgradeWizard3.png"

         ' Lists the stash types as bullets. The home screen stash image is left for the closing
         ' call.
         Case "Catalog Your Stash"
            InsertHelpRow("To begin cataloging your stash, choose one of the Stash Types from the Welcome screen.  You can choose from:", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Fabrics", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Notions", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Patterns", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Embroidery", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Equipment", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Publications", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Projects", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Sources", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\HomeScreenStash.png"

         ' EnterData.png is placed inline below the bullets. SelectViews.png is then left in
         ' sImage, so it is drawn last.
         Case "Enter Data"
            InsertHelpRow("To create a stash record:", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Enter the desired information.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Items with an asterisk are required.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To paste data from the Windows Clipboard, right mouse click in the text field and choose Paste from the pop up menu.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To make the record active or inactive, check or uncheck the Active box as desired.  A green check mark will appear next to active items.  A red X will appear next to inactive items.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\EnterData.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\SelectViews.png"

         ' The Select Views image is set first and drawn after the two bullets.
         Case "Select Views"
            sImage = sImagesPath & "\SelectViews.png"
            InsertHelpRow("To change the items displayed in the list boxes:", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired views from the Views drop down boxes.  You can select to show all records for the stash type or only those marked as active.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "You can also show by other fields such as construction, type, category, etc.  The views available will vary among the stash types. ", sBodyText)
            EndBulletListRowHTML(sBodyText)

         ' One intro row, five bullets, and the CustomizeLists screenshot from the closing call.
         Case "Customize Lists"
            sImage = sImagesPath & "\CustomizeLists.png"
            InsertHelpRow("Drop down lists boxes with the plus and minus sign buttons next to them can be customized.  To change the items displayed in these drop down boxes:", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Enter the item you wish to appear each time in the drop down box.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Plus sign next to the drop down box and the item will be saved and displayed each time you drop down the box list.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To delete an item from a list, select it in the drop down list.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Minus sign next to the drop down box.  The selected item will be removed from the list of options. ", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Please NOTE, the item will not be removed from any saved records.", sBodyText)
            EndBulletListRowHTML(sBodyText)

         ' One intro row, four bullets, and the MenuFunctions screenshot below them.
         Case "Menu Functions"
            sImage = sImagesPath & "\MenuFunctions.png"
            InsertHelpRow("The commands for each stash type can be found on the top menu bar.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To enter a new record, press New on the top menu.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to add the record to the database.  You must enter a name for the record and data for any fields marked with an asterisk.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To open an existing record, select the name from the list box on the left and press the Open button OR double click on the name in the list box.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To delete an existing record, select the name from the list box and press the Delete button.  This command CANNOT be undone.", sBodyText)
            EndBulletListRowHTML(sBodyText)

         ' The Settings1 screenshot is placed inline after the four bullets, with no caption.
         Case "Settings"
            InsertHelpRow("To simplify reports, you can change the fields that are displayed and printed on the reports.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To change the fields that are displayed on the reports, press the Settings button on the Report Editor menu.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The settings screen for the current stash type will appear.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Uncheck the boxes next to any fields you do not wish to print on the report.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to save the settings.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Settings1.png"
            PlaceHelpImageBelow(sImage, sCaption)

         ' Eleven bullets describing the report editor, followed by the Reports1 and Reports2
         ' screenshots placed inline.
         Case "Report Editor"
            InsertHelpRow("The Report Editor provides basic word processing functions for editing your stash reports.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The Report Editor will open when you choose Print from any Stash entry screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "You can also access the Report Editor from the Welcome screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Reports will be saved to the DOCX Word document format and the PDF Adobe Acrobat format.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The Report Editor functions as most any word processor.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "You can cut, copy, and paste text, insert and delete images, edit fonts, font size and color, and make page changes such margins and portrait or landscape orientation.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "For more extensive editing tools, save the report to the DOCX Word document format and open the report in Microsoft Word.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press Print on the Report Editor screen once you have completed any editing changes.  The Print Preview screen will open.  Select the desired page layout, paper size, etc. and the press Print to print the report.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To open a report, choose Open from the top menu.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Browse to the location of the report file to open and select it. ", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To save a report, press the Save As on the toolbar.  Reports will be saved in the Stitch-n-Stash folder corresponding to the selected stash type (Fabrics, Notions, Patterns, etc.). ", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Please NOTE, reports saved in the PDF format will open in Adobe Acrobat Reader. ", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Reports1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Reports2.png"
            PlaceHelpImageBelow(sImage, sCaption)

         ' A single text row with no image, so nothing follows it on this page.
         Case "Images"
            InsertHelpRow("Images can be saved with each stash record.  The number of images will vary among the stash types.", sBodyText)

         ' Has no intro row; the page starts straight with the bullet list. Images1.png is placed
         ' inline, and Images3.png is left for the closing call.
         Case "Open Image"
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To add an image, press the Open button on the Images tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Browse to location of the desired file.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Windows .bmp, .png, and .jpg file formats can be opened.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Once the image is selected a copy of it is resized to fit in the viewing window and saved in the Stitch-n-Stash Images folder corresponding to the current stash type.  A copy of the full size original is placed in the Images\Original folder.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Images1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Images3.png"

         ' The path is set first, but the screenshot is drawn below the three bullets by the
         ' closing call.
         Case "Clear Image"
            sImage = sImagesPath & "\Images4.png"
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To clear the image, press the Clear button on the Images tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Both the copies of the image in the Images and Images\Original folder will be deleted.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "This command cannot be undone.", sBodyText)
            EndBulletListRowHTML(sBodyText)

         ' Images5.png is placed inline, and Images2.png comes last from the closing call.
         Case "Full Size"
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To view the image at the original size, press the Full Size button on the Images tab.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "A window will pop up displaying the image at its original size.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Images5.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Images2.png"

         ' One intro row, eight bullets, then Colors1.png inline and Colors2.png from the closing
         ' call.
         Case "Color Palettes"
            InsertHelpRow("Color palettes can be created for any record and displayed on the record.  Color palette are saved separately from the stash record.  If a stash record is deleted, the Color Palette will still exist and may be chosen for another record.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Colors button on the data entry screen to create a color palette.  The Color Palettes screen will appear.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Enter the number of colors.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name for the color palette.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the color from the drop down box for each color.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Enter a color code and color name for each color.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Save button to save the color palette.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press Done to add the selected color palette to the Style Sheet.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Cancel button to leave Color Palettes without adding a palette to the record.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Colors1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Colors2.png"

         ' Stash1.png is placed inline, and Settings2.png is drawn last by the closing call.
         Case "View Stash"
            InsertHelpRow("View Stash provides spreadsheet view of all entries in your stash.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To view your stash, choose View Stash from the Welcome screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To change the stash type, click on the drop down box next to Stash Type and select the desired stash type to view.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To change the columns in the table, press the Settings button on the menu bar.  Select the desired fields to display and press Save.  The grid will change to show only those selected fields.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Built in filters allow you to search your stash and show specifically selected records.  See Search Stash.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The stash table can be printed or exported to a report in the .RPT, DOCX, PDF, .HTML, .XLS, .TXT, and other formats.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Stash1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Settings2.png"


         ' One intro row, then three subheadings. Each has its own bullet list, opened and closed
         ' before the next heading, so the headings sit between complete list rows. Five
         ' screenshots follow: four are placed inline and Search4.png by the closing call.
         Case "Search Stash"
            InsertHelpRow("You can filter your stash and show, save, and print only selected records.  You can filter multiple columns at once and build comparison filters. You can also sort columns in ascending or descending order by clicking on the column header. ", sBodyText)
            InsertHelpH3("Method 1", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Place your cursor in the empty box between the column header and the first row of data.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Begin typing and the table will filter records as you type.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "You will also see a filter panel at the bottom of the table displaying the current filter(s).", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To clear the filter, erase the text in the box or press the X on the filter panel at the bottom of the screen.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            InsertHelpH3("Method 2", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To filter on a specific column, hover over the header and a small filter symbol will appear.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Click the filter symbol to show the filter drop down box.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired item from the box and the table will update to show only those records.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "You can select from any values in the column, or to show only records with no blanks, or records with all blanks.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To reset the column, choose All from the drop down box or press the X on the filter panel at the bottom of the screen.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            InsertHelpH3("Method 3", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To create a filter to compare values in the column, choose Text Filter from the filter drop down box.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the operator, enter a value and press the OK button.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To reset the filter, choose All from the drop down box or press the X on the filter panel at the bottom of the screen.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Search5.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Search1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Search2.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Search3.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Search4.png"


         ' Has no intro row. StashPrint1.png is placed inline and StashPrint3.png last.
         Case "Print Stash"
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To print the selected stash records, press the Print button the View Stash screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The Print Preview window will appear.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The table will be broken up into multiple pages as needed to fit the entire table across the page.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Make any desired printer, paper, and layout settings.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press the Print button to send the document to your printer.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\StashPrint1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\StashPrint3.png"

         ' StashPrint2.png is placed inline after the bullets, and StashPrint4.png is left for the
         ' closing call.
         Case "Export Stash"
            InsertHelpRow("Your selected stash records can be exported to a variety of common file formats including DOCX, PDF, and .XLS and can be opened in Word, Acrobat Reader and Excel.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To export your stash table, press the Print button on the View Stash menu bar.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Click the Export Document drop down box and choose the desired file format.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To email your document, press the Email button.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The document will be converted to a PDF file and sent as an attachment to the email address entered.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\StashPrint2.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\StashPrint4.png"

         ' Three gallery screenshots follow the bullets: Gallery1 and Gallery3 inline, then
         ' Gallery2 from the closing call.
         Case "Image Gallery"
            InsertHelpRow("To view all of the images in your records, choose Image Gallery from the Welcome screen. ", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired Stash Type from the Stash drop down box.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Additional category filter options will appear next to the gallery images.  Select the desired categories to filter the images to display.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Check the Active box to view all images for only active records.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the image size - small, medium, or large.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired page width - narrow, medium, or wide.  The narrow width setting has been designed to be viewable on an iPhone or other smart phone.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To print or export the selected images, press the Print button on the menu bar.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "The Report Editor will open.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Gallery1.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Gallery3.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Gallery2.png"

         ' Sources2.png is placed inline, and Sources.png is drawn last by the closing call.
         Case "Sources"
            InsertHelpRow("Source purchasing information can be entered and stored.  Source information is not required for Stitch-n-Stash to function.", sBodyText)
            CreateBulletListRowHTML(sColSpan, sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "To add a Source, press the Source button next to the Sources drop down box on the data entry screens our choose Sources from the Welcome screen.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Enter the desired information.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "Press Save to save the record.", sBodyText)
            AppendBulletItemHTMLArrow(GetArrowColor, "All active source records will appear in the Sources drop down box on the data entry screens.", sBodyText)
            EndBulletListRowHTML(sBodyText)
            sImage = sImagesPath & "\Sources2.png"
            PlaceHelpImageBelow(sImage, sCaption)
            sImage = sImagesPath & "\Sources.png"

         ' Any topic that matches no case lands here, including an empty string. It gets a prompt
         ' row and the logo image.
         Case Else
            sImage = sImagesPath & "\SNSLogo.png"
            InsertHelpRow("Please select an item from the list.", sBodyText)

      End Select
      ' Draws the image left in sImage with whatever caption sCaption holds at this point. It adds
      ' nothing when the path is empty or the file is missing.
      PlaceHelpImageBelow(sImage, sCaption)

   End Sub

   ''' <summary>
   ''' Appends up to three table rows for one image to the module-level sBodyText: a green divider
   ''' row, the image row, and a caption row when a caption is given. If the file does not exist,
   ''' nothing is appended, so the divider and caption are dropped along with the image. The
   ''' sCaption parameter hides the module field of the same name, so only the value passed in is
   ''' used.
   ''' </summary>
   Friend Sub PlaceHelpImageBelow(ByVal sImageName As String, ByVal sCaption As String)
      ' Adds the image to the HTML
      Dim dWidthRatio As Double = 1

      ' Every row below depends on this check, so a missing screenshot leaves no empty cell or
      ' stray divider on the page.
      If System.IO.File.Exists(sImageName) = True Then ' Load the image into memory and get the picturebox dimensions
         ' The image is loaded only to read its pixel width and height for the size attributes.
         ' Read through System.IO, which resolves the path as File.Exists did; GDI+ opening the
         ' file itself does not.
         Dim Image1 As Bitmap = LoadImageFile(sImageName)

         ' The divider gets its own full-width row above the image, separating the picture from
         ' the text or image before it.
         sBodyText += "<tr>" & vbCrLf
         sBodyText += "<td colspan=""3"">" & vbCrLf
         sBodyText += gsGreenDivider & vbCrLf
         sBodyText += "</td>" & vbCrLf
         sBodyText += "</tr>" & vbCrLf

         ' For widths over 700, the ratio reduces to width / 700, so the drawn width comes out at
         ' 700 and the height shrinks by the same factor, keeping the aspect ratio. Example: 1050
         ' x 600 gives a ratio of 350 / 700 + 1 = 1.5, so the image is drawn at 700 x 400. Widths
         ' of 700 or less keep the ratio at 1 and are drawn at native size.
         If Image1.Width > 700 Then dWidthRatio = (Image1.Width - 700) / 700 + 1
         sBodyText += "<tr>" & vbCrLf
         sBodyText += "<td colspan=""3"">" & vbCrLf
         ' The src attribute is the full local file path built from sImagesPath. Width and height
         ' are rounded by CInt to the nearest whole pixel, with ties going to the even number; for
         ' example, a height of 601 at ratio 1.5 gives 400.67, which becomes 401.
         sBodyText += String.Concat("<div><img src=""", sImageName, """class=""center""alt="""" width=""", CInt(Image1.Width / dWidthRatio), """ height=""", CInt(Image1.Height / dWidthRatio), """ /></div>" & vbCrLf)
         sBodyText += "</td>" & vbCrLf
         sBodyText += "</tr>" & vbCrLf
         ' The caption row is added only for a non-empty caption. The line breaks before and after
         ' it add spacing around the caption text.
         If sCaption <> String.Empty Then
            sBodyText += "<tr>" & vbCrLf
            sBodyText += "<td colspan=""3"">" & vbCrLf
            sBodyText += "<br />" & vbCrLf
            sBodyText += "<div class=""textCaption"">" & sCaption & "</div>" & vbCrLf
            sBodyText += "<br />" & vbCrLf
            sBodyText += "</td>" & vbCrLf
            sBodyText += "</tr>" & vbCrLf
         End If
      End If
   End Sub

End Module
