' Prepares rich-text documents for display and printing with DevExpress controls. RTFLoadDocument
' loads a file into an off-screen document server, drops a blank last page and passes the result
' to the visible editor as RTF. SetRTFPageStyle sets paper size, units and margins from the global
' unit setting. RTFAddPaginationFooter writes a footer with a page number into the first section
' and links later sections to it. PrintRTFDocument then builds a printable link into the shared
' preview form and shows it either as a modal dialog or as an MDI child of the main form. Each
' routine catches its own errors and reports them with its method name.
Imports System.IO

Module modPrintDocs
	'To print MS Word documents from document library

	Friend Sub PrintRTFDocument(ByVal bModal As Boolean,
						ByVal PrintLink As DevExpress.XtraPrinting.PrintableComponentLink)
		' bLAUNCH is the Case value matched against bModal, so True picks the modal dialog and
		' False picks the MDI preview.
		Dim bLAUNCH As Boolean = True
		Try
			' The preview form is shared through ctrlPrintSys, so these window settings are
			' applied before either preview call below opens it.
			With ctrlPrintSys.PreviewFormEx
				.AllowFormSkin = True
				.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
				.MinimizeBox = False
				.MaximizeBox = False
				.ShowInTaskbar = False
				.HelpButton = True
			End With
			' The document is built from the link first, so the printing-system command and the
			' preview act on generated pages.
			PrintLink.CreateDocument()
			' Runs one printing-system command, given by its numeric enum value, on the built
			' document before it is shown.
			PrintLink.PrintingSystem.ExecCommand(CType(52, DevExpress.XtraPrinting.PrintingSystemCommand))
			Select Case bModal
				Case bLAUNCH
					PrintLink.ShowPreviewDialog()
				Case Else
					' The non-modal preview is parented to frmMain so it opens inside the main MDI
					' window, and the call returns at once.
					ctrlPrintSys.PreviewFormEx.MdiParent = frmMain
					PrintLink.ShowPreview()
			End Select
		Catch ex As Exception
			' The method name goes with the exception so the error report shows where it came
			' from; no exception leaves this routine.
			Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralErrorNoDialog(sProcName, ex)
		End Try
	End Sub

	Friend Sub SetRTFPageStyle(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl)
		Try
			' METRIC gives millimetres and A4; every other unit setting falls back to inches and
			' Letter.
			Select Case udtGlobal.iUnits
				Case eUNITS.METRIC
					If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Millimeter
					If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Sections(0).Page.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
				Case Else
					If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Inch
					If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Sections(0).Page.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Letter
			End Select
			' Margins are set after Document.Unit, so the udtGuideText values are read in the unit
			' just chosen. A left margin of 20 means 20 mm under METRIC but 20 inches otherwise.
			' Only section 0 changes, and a Nothing control makes every step do nothing.
			If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Sections(0).Margins.Left = udtGuideText.marginLeft
			If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Sections(0).Margins.Right = udtGuideText.marginRight
			If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Sections(0).Margins.Top = udtGuideText.marginTop
			If Not IsNothing(rtfCtrl) Then rtfCtrl.Document.Sections(0).Margins.Bottom = udtGuideText.marginBottom
		Catch ex As Exception
			Dim sName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralErrorNoDialog(sName, ex)
		End Try
	End Sub

	Friend Sub RTFLoadDocument(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl,
							   ByVal sFileName As String)
		'-----------------------------------------------------------
		'This creates a temporary RichEditDocument to get the # pages
		'Then strip the last page from pagination if it is empty
		'-----------------------------------------------------------
		Dim wdDoc As DevExpress.XtraRichEdit.RichEditDocumentServer = Nothing
		Dim nPage As Integer
		Try
			' The file is loaded into an off-screen server so its page layout can be read and
			' trimmed before the control receives it.
			wdDoc = New DevExpress.XtraRichEdit.RichEditDocumentServer()
			wdDoc.LoadDocument(sFileName)
			rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Document
			Dim page As DevExpress.XtraRichEdit.API.Layout.LayoutPage =
				wdDoc.DocumentLayout.GetPage(nPage)
			' GetPage returns Nothing past the last page, so the loop ends with nPage equal to the
			' page count; nPage starts at 0 by default.
			Do While Not page Is Nothing
				nPage = nPage + 1
				page = wdDoc.DocumentLayout.GetPage(nPage)
			Loop
			'if the last page is empty, then delete it
			If nPage > 1 Then
				' Only a document with two or more pages is trimmed, and only its last page is
				' checked.
				Dim pageAreas As DevExpress.XtraRichEdit.API.Layout.LayoutPageAreaCollection =
					wdDoc.DocumentLayout.GetPage(nPage - 1).PageAreas
				' The range runs from one character before the first page area to the end of the
				' last one. Areas starting at 100 and at 150 with length 20 give start 99 and
				' length 170 - 100 + 1 = 71, which ends at 170. The character just before the page
				' is therefore included in the check and the delete.
				Dim lastPageRange As DevExpress.XtraRichEdit.API.Native.DocumentRange =
					wdDoc.Document.CreateRange(pageAreas(0).Range.Start - 1, pageAreas(pageAreas.Count - 1).Range.Start + pageAreas(pageAreas.Count - 1).Range.Length - pageAreas(0).Range.Start + 1)
				Dim textOF As String = wdDoc.Document.GetText(lastPageRange)
				' The page counts as empty when no text is left after removing CR and LF and
				' trimming whitespace.
				If (textOF.Replace(ControlChars.Cr, String.Empty).Replace(ControlChars.Lf, String.Empty).Trim() = String.Empty) Then
					wdDoc.Document.Delete(lastPageRange)
				End If
			End If
			'*****************************************************************************************
			Using newData As MemoryStream = New MemoryStream()
				wdDoc.SaveDocument(newData, DevExpress.XtraRichEdit.DocumentFormat.Rtf)
				' The stream is rewound after saving; otherwise loading would start at its end and
				' read nothing.
				newData.Seek(0, SeekOrigin.Begin)
				rtfCtrl.LoadDocument(newData, DevExpress.XtraRichEdit.DocumentFormat.Rtf)
			End Using
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		Finally
			' The server is disposed in Finally so it is released whether or not loading fails.
			If wdDoc IsNot Nothing Then wdDoc.Dispose()
		End Try
	End Sub

	Friend Sub RTFAddPaginationFooter(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl,
								  ByVal bWatermark As Boolean)
		Try
			' When this logo file is missing, the footer is built without a logo.
			Dim sLogoFile As String = gsSystemPath & "\Contents\HTML\Images\wg-logo.png"
			' This BeginUpdate pairs with the EndUpdate after the footer is finished, suppressing
			' redraws while the footer is built.
			rtfCtrl.BeginUpdate()           'freeze the screen
			Dim ExportSection As DevExpress.XtraRichEdit.API.Native.Section = rtfCtrl.Document.Sections(0)
			Dim footer As DevExpress.XtraRichEdit.API.Native.SubDocument = ExportSection.BeginUpdateFooter()
			' The text and the field are each inserted at the footer's current end, so the order
			' is footer text, a space, then the page number.
			Dim footerText As DevExpress.XtraRichEdit.API.Native.DocumentRange = footer.InsertText(footer.CreatePosition(footer.Range.End.ToInt), gsFooter & " ")
			' PAGE is a field, so each page shows its own number once the fields are updated
			' below.
			Dim PageNo As DevExpress.XtraRichEdit.API.Native.Field = footer.Fields.Create(footer.CreatePosition(footer.Range.End.ToInt), "PAGE")
			If bWatermark = True Then
				If File.Exists(sLogoFile) Then
					Dim Logo As DevExpress.XtraRichEdit.API.Native.Shape = footer.Shapes.InsertPicture(footer.CreatePosition(footer.Range.End.ToInt), DevExpress.XtraRichEdit.API.Native.DocumentImageSource.FromFile(sLogoFile))
					' The logo offset comes from the section's page width and height minus fixed
					' amounts, converted with CLng to whole numbers.
					Logo.Offset = New PointF(CLng(ExportSection.Page.Width - 1.5), CLng(ExportSection.Page.Height - 0.5))
				End If
			End If
			' Formatting covers the whole footer range, so the text and the page number both
			' become bold 8 pt Verdana and are centred.
			Dim properties As DevExpress.XtraRichEdit.API.Native.CharacterProperties = footer.BeginUpdateCharacters(footer.Range)
			properties.Bold = True
			properties.FontSize = 8
			properties.FontName = "Verdana"
			properties.ForeColor = Color.DarkSlateGray
			footer.EndUpdateCharacters(properties)
			Dim paragraphProperties As DevExpress.XtraRichEdit.API.Native.ParagraphProperties = footer.BeginUpdateParagraphs(footer.Range)
			paragraphProperties.Alignment = DevExpress.XtraRichEdit.API.Native.ParagraphAlignment.Center
			footer.EndUpdateParagraphs(paragraphProperties)
			' Turning off DifferentFirstPage makes the first page show this same footer.
			ExportSection.DifferentFirstPage = False
			' Updating the fields fills in the PAGE value before the footer edit is closed.
			footer.Fields.Update()
			ExportSection.EndUpdateFooter(footer)
			rtfCtrl.EndUpdate()
			'***************************************************
			'ensure footer for all sections(multiple pages)
			For i As Integer = 1 To rtfCtrl.Document.Sections.Count - 1
				' Each section after the first links its footer to the previous one, so all
				' sections inherit the footer of section 0; each also gets a 0.25 top margin in
				' the current document unit.
				Dim section As DevExpress.XtraRichEdit.API.Native.Section = rtfCtrl.Document.Sections(i)
				section.Margins.Top = 0.25F
				section.LinkFooterToPrevious()
				section.DifferentFirstPage = False
			Next
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
			GeneralErrorNoDialog(sProcName, ex)
		End Try
	End Sub

End Module
