' Builds the label/value tables of a report in the shared DevExpress rich-edit document doc, with
' one method per record kind, each filling its table from a module-level record such as
' udtEmbroidery or udtBook. Every method appends a three-column table at the document end and
' writes rows through AddTableCells by zero-based row index, keeping nRowIndex on the last row
' created. Optional rows are gated by the matching settings record's flags and, for most fields,
' by a non-empty value. Each method then styles every cell from row 0 to nRowIndex inside
' BeginUpdate/EndUpdate, and sends any exception to GeneralError with its own method name.
Imports DevExpress.XtraRichEdit.API.Native

Module modReportTables

  ''' <summary>
  ''' Scratch holders for the row being written. Every method sets both immediately before each
  ''' AddTableCells call, so their contents only matter for that one call and are overwritten by the
  ''' next row or the next table.
  ''' </summary>
  Private sLabel As String
  Private sData As String

  ''' <summary>
  ''' Row height passed to SetTableCells for every cell of every table built here, so changing it
  ''' changes all of these report tables at once.
  ''' </summary>
  Private ReadOnly nCellHeight As Single = 8


  ''' <summary>
  ''' Builds the embroidery summary: Category first, up to five optional rows, then Active, so the
  ''' table ends with between 2 and 7 rows. Rows are added by inserting after the current index and
  ''' then writing into the new row.
  ''' </summary>
  Friend Sub EmbroiderySummaryTable()
    ' Last zero-based column index, matching the 3 columns given to Tables.Create; the styling
    ' loop runs 0 To nColCount, so the two must change together or cells are skipped or indexed
    ' past the row's end.
    Dim nColCount As Integer = 2
    ' Starts at 0 by VB default and always holds the index of the last row created, which is what
    ' lets the styling loop cover exactly the rows that exist.
    Dim nRowIndex As Integer
    Try
      Dim nColIndex As Integer
      ' Count taken before Create, so it equals the zero-based index the new table will have once
      ' it is appended after every existing table; with 2 tables already in doc the new one is
      ' index 2.
      Dim nTableIndex As Integer = doc.Tables.Count
      ' Starts with a single row of three cells sized to the window; every further row is added
      ' one at a time with Rows.InsertAfter.
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      ' Re-fetches the table by the index captured above, so the rest of the method works on the
      ' table in the collection at that position.
      myTable = doc.Tables(nTableIndex)

      sLabel = "Category:"
      sData = udtEmbroidery.Category
      ' Row 0 is always written, with no settings check and no empty check on Category.
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' VB's And evaluates both sides, and a Nothing string compares equal to "", so a missing
      ' Company skips the row just like an empty one.
      If udtEmbroidery.Company <> "" And udtEmbroiderySettings.Company = True Then
        ' The row is inserted before nRowIndex is advanced, so after the increment the index
        ' points at the new row; advancing first would ask InsertAfter for a row that does not yet
        ' exist.
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Company:"
        sData = udtEmbroidery.Company
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Unlike the neighbouring fields, Color Family is gated only by its setting, so an empty
      ' value still produces a row with a blank data cell.
      If udtEmbroiderySettings.ColorFamily = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Color Family:"
        sData = udtEmbroidery.ColorFamily
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtEmbroidery.Artist <> "" And udtEmbroiderySettings.Artist = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Artist:"
        sData = udtEmbroidery.Artist
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtEmbroidery.Dimensions <> "" And udtEmbroiderySettings.Dimensions = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Dimensions:"
        sData = udtEmbroidery.Dimensions
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtEmbroidery.StitchCount <> "" And udtEmbroiderySettings.StitchCount = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Stitch Count:"
        sData = udtEmbroidery.StitchCount
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' The Active row is unconditional and always last, so every embroidery table has at least
      ' the Category and Active rows.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active:"
      ' GetYesNo turns the Active flag into the text shown in the data cell.
      sData = GetYesNo(udtEmbroidery.Active)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' Both bounds are inclusive. Example: Company filled and enabled, Dimensions filled and
      ' enabled, the other options off gives Category row 0, Company 1, Dimensions 2, Active 3, so
      ' nRowIndex is 3 and 4 rows × 3 columns = 12 cells are styled.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)

          ' Every cell, label or data, gets the same nCellHeight and a white background.
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ' Applied cell by cell with argument 0, so no row or column of the table is treated
          ' differently.
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      ' GetCurrentMethod.Name yields this builder's name, so the error report identifies which
      ' table failed; the exception is not rethrown here, and whatever rows were already added
      ' stay in doc.
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Builds the equipment summary: Type first, up to five optional device rows, then Active, giving
  ''' 2 to 7 rows.
  ''' </summary>
  Friend Sub EquipmentSummaryTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      '--- show only available device settings
      sLabel = "Type:"
      ' Type fills row 0 unconditionally, whether or not it has a value.
      sData = udtEquipment.Type
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' Each optional row needs both a non-empty value and its setting turned on; either one alone
      ' is not enough.
      If udtEquipment.Storage <> "" And udtEquipmentSettings.Storage = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Storage:"
        sData = udtEquipment.Storage
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtEquipment.Mfg <> "" And udtEquipmentSettings.Mfg = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        ' The data field is Mfg but the printed label is spelled out as "Manufacturer:".
        sLabel = "Manufacturer:"
        sData = udtEquipment.Mfg
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtEquipment.Model <> "" And udtEquipmentSettings.Model = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Model:"
        sData = udtEquipment.Model
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtEquipment.Serial <> "" And udtEquipmentSettings.Serial = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Serial Number:"
        sData = udtEquipment.Serial
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtEquipment.Warranty <> "" And udtEquipmentSettings.Warranty = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Warranty:"
        sData = udtEquipment.Warranty
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Always appended after whatever optional rows were written, so Active is the final row.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active:"
      sData = GetYesNo(udtEquipment.Active)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' With all five optional rows present, nRowIndex ends at 6, so rows 0 through 6 are styled,
      ' 21 cells in all.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Builds the fabric summary: Construction first, up to four optional rows, then Active, giving 2
  ''' to 6 rows. The optional rows here are gated by their settings alone, with no check that the
  ''' value is non-empty.
  ''' </summary>
  Friend Sub FabricsSummaryTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' Row 0 always shows Construction.
      sLabel = "Construction:"
      sData = udtFabric.Construction
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' Only the setting is tested, so an enabled Direction with no value still adds a row.
      If udtFabricSettings.Direction = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Direction:"
        sData = udtFabric.Direction
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtFabricSettings.ColorFamily = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
        sLabel = "Color Family:"
        sData = udtFabric.ColorFamily
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtFabricSettings.SpreadType = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
        ' The field is SpreadType but the label printed is "Layout Type:".
        sLabel = "Layout Type:"
        sData = udtFabric.SpreadType
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtFabricSettings.Storage = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
        sLabel = "Storage:"
        sData = udtFabric.Storage
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Active is appended last regardless of which optional rows were shown.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active:"
      sData = GetYesNo(udtFabric.Active)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' With Direction and Storage enabled and the others off, rows are Construction 0, Direction
      ' 1, Storage 2, Active 3, and the loop styles rows 0 to 3.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Builds the fabric details table without a fixed first row. Each enabled field writes into the
  ''' current row and then inserts the next one, so the row already exists when the next enabled
  ''' field writes to it. All fields are gated by their settings only.
  ''' </summary>
  Friend Sub FabricsDetailsTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' Width, when enabled, is written into the table's original row 0.
      If udtFabricSettings.Width = True Then
        sLabel = "Width:"
        sData = udtFabric.Width
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
        ' Inserting after the write leaves nRowIndex on the freshly created row, ready for the
        ' next enabled field.
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
      End If

      If udtFabricSettings.Weight = True Then
        sLabel = "Weight:"
        sData = udtFabric.Weight
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
      End If

      If udtFabricSettings.TopSelvage = True Then
        sLabel = "Top Selvage:"
        sData = udtFabric.TopSelvage
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
      End If

      If udtFabricSettings.BottomSelvage = True Then
        sLabel = "Bottom Selvage:"
        sData = udtFabric.BottomSelvage
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
      End If

      If udtFabricSettings.HStretch = True Then
        sLabel = "Horizontal_Stretch:"
        sData = udtFabric.HStretch
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1
      End If

      ' Vertical Stretch is the last field, so it writes into the current row and inserts nothing
      ' after it.
      If udtFabricSettings.VStretch = True Then
        sLabel = "Vertical Stretch:"
        sData = udtFabric.VStretch
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      '--- set table cell style
      myTable.BeginUpdate()
      ' With all six fields enabled, Width lands in row 0 and Vertical Stretch in row 5, nRowIndex
      ' ends at 5, and 6 rows are styled.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Builds the notion summary: Construction, Type and Color Family always fill rows 0 to 2,
  ''' Storage is optional, and Active comes last, giving 4 or 5 rows.
  ''' </summary>
  Friend Sub NotionsSummaryTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      sLabel = "Construction:"
      sData = udtNotion.Construction
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' A single TableRow variable is reused for each inserted row; rows are addressed by
      ' nRowIndex afterwards, not through this variable.
      Dim myRowNotions As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Type:"
      sData = udtNotion.Type
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      myRowNotions = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Color Family:"
      sData = udtNotion.ColorFamily
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' Storage depends only on its setting, so an enabled but empty Storage still adds a row.
      If udtNotionSettings.Storage = True Then
        myRowNotions = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Storage:"
        sData = udtNotion.Storage
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' When Storage is off, Active takes row 3; when on, row 4.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active:"
      sData = GetYesNo(udtNotion.Active)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' The loop ends at whichever of those indexes nRowIndex reached, so exactly 4 or 5 rows × 3
      ' columns are styled.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Builds the notion details table from four settings-gated fields. Width writes straight into
  ''' row 0 without inserting, while each later field inserts a row first and then writes into it.
  ''' </summary>
  Friend Sub NotionsDetailsTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' Width is written at nRowIndex 0 and leaves the index unchanged.
      If udtNotionSettings.Width = True Then
        sLabel = "Width:"
        sData = udtNotion.Width
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtNotionSettings.Weight = True Then
        ' From here on the order is insert then advance then write, as in the summary builders.
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Weight:"
        sData = udtNotion.Weight
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtNotionSettings.Size = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Size:"
        sData = udtNotion.Size
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtNotionSettings.Length = True Then
        Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Length:"
        sData = udtNotion.Length
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      '--- set table cell style
      myTable.BeginUpdate()
      ' With all four fields enabled, Width, Weight, Size and Length fill rows 0 to 3 and
      ' nRowIndex ends at 3.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Builds the pattern summary: Company first, up to six optional rows, then Active, giving 2 to 8
  ''' rows.
  ''' </summary>
  Friend Sub PatternsSummaryTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' Company fills row 0 with no settings or empty check.
      sLabel = "Company:"
      sData = udtPattern.Company
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' Each optional pattern row requires a non-empty value and its setting, as in the other
      ' summary builders.
      If udtPattern.Num <> "" And udtPatternSettings.Num = True Then
        Dim myNumRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Number:"
        sData = udtPattern.Num
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtPattern.Category <> "" And udtPatternSettings.Category = True Then
        Dim myRowType As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Category:"
        sData = udtPattern.Category
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtPattern.BodyType <> "" And udtPatternSettings.BodyType = True Then
        Dim myRowStorage As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Body Type:"
        sData = udtPattern.BodyType
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtPattern.Storage <> "" And udtPatternSettings.Storage = True Then
        Dim myRowStorage As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Storage:"
        sData = udtPattern.Storage
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtPattern.SizeRange <> "" And udtPatternSettings.SizeRange = True Then
        Dim myRowSizeRange As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Size Range:"
        sData = udtPattern.SizeRange
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtPattern.Source <> "" And udtPatternSettings.Source = True Then
        Dim myRowSource As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Source:"
        sData = udtPattern.Source
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Active is appended after all optional rows, so with all six present it lands at row 7.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active:"
      sData = GetYesNo(udtPattern.Active)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' nRowIndex equals the last row created, so the loop styles every row, up to 8 rows and 24
      ' cells.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Builds the pattern fabric-requirements table from two width/quantity pairs, writing each
  ''' present field and then pre-inserting the next row. Both widths print as "Width:" and both
  ''' quantities as "Quantity:", so the order of rows is what tells the pairs apart.
  ''' </summary>
  Friend Sub PatternsFabricDetailsTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' When none of the four settings is on, the whole block is skipped and the table keeps its
      ' single original row, which the loop below still styles.
      If udtPatternSettings.Width1 = True Or udtPatternSettings.Qty1 = True Or udtPatternSettings.Width2 = True Or udtPatternSettings.Qty2 = True Then
        ' Within the block each field also needs a non-empty value, so an enabled setting alone
        ' does not produce a row.
        If udtPattern.Width1 <> "" And udtPatternSettings.Width1 = True Then
          sLabel = "Width:"
          sData = udtPattern.Width1
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
          Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
          nRowIndex += 1
        End If

        If udtPattern.Qty1 <> "" And udtPatternSettings.Qty1 = True Then
          sLabel = "Quantity:"
          sData = udtPattern.Qty1
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
          Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
          nRowIndex += 1
        End If

        If udtPattern.Width2 <> "" And udtPatternSettings.Width2 = True Then
          sLabel = "Width:"
          sData = udtPattern.Width2
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
          Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
          nRowIndex += 1
        End If

        ' Qty2 is last, so it writes into the current row without inserting another.
        If udtPattern.Qty2 <> "" And udtPatternSettings.Qty2 = True Then
          sLabel = "Quantity:"
          sData = udtPattern.Qty2
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
        End If

      End If

      '--- set table cell style
      myTable.BeginUpdate()
      ' With all four fields present and enabled, rows 0 to 3 hold Width, Quantity, Width,
      ' Quantity and nRowIndex ends at 3.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Builds the pattern notions table for zippers, buttons, hooks and snaps, with the same
  ''' write-then-insert order and outer settings guard as the fabric details table.
  ''' </summary>
  Friend Sub PatternsNotionsDetailsTable()

    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' If no notion setting is enabled, no cell is written and only the original empty row is
      ' styled.
      If udtPatternSettings.Zippers = True Or udtPatternSettings.Buttons = True Or udtPatternSettings.Hooks = True Or udtPatternSettings.Snaps = True Then
        If udtPattern.Zippers <> "" And udtPatternSettings.Zippers = True Then
          sLabel = "Zippers:"
          sData = udtPattern.Zippers
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
          Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
          nRowIndex += 1
        End If

        If udtPattern.Buttons <> "" And udtPatternSettings.Buttons = True Then
          sLabel = "Buttons:"
          sData = udtPattern.Buttons
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
          Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
          nRowIndex += 1
        End If

        If udtPattern.Hooks <> "" And udtPatternSettings.Hooks = True Then
          sLabel = "Hooks:"
          sData = udtPattern.Hooks
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
          Dim myRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
          nRowIndex += 1
        End If

        ' Snaps is the final field and so adds no trailing row after writing.
        If udtPattern.Snaps <> "" And udtPatternSettings.Snaps = True Then
          sLabel = "Snaps:"
          sData = udtPattern.Snaps
          AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
        End If

      End If

      '--- set table cell style
      myTable.BeginUpdate()
      ' Loops to nRowIndex, which after the last insert is the highest row index in the table.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Builds the project summary: Type first, up to eight optional rows, then Active, giving 2 to 10
  ''' rows.
  ''' </summary>
  Friend Sub ProjectsSummaryTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' Type always fills row 0.
      sLabel = "Type:"
      sData = udtProject.Type
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      If udtProject.Start <> "" And udtProjectSettings.Start = True Then
        Dim myRowStart As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Start:"
        sData = udtProject.Start
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtProject.Finish <> "" And udtProjectSettings.Finish = True Then
        Dim myRowFinish As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Finish:"
        sData = udtProject.Finish
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtProject.Pattern <> "" And udtProjectSettings.Pattern = True Then
        Dim myRowPattern As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Pattern:"
        sData = udtProject.Pattern
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtProject.ProjectSize <> "" And udtProjectSettings.ProjectSize = True Then
        Dim myRowSize As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Size:"
        sData = udtProject.ProjectSize
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Fabric1 and Fabric2 are both printed with the label "Fabric:", Fabric1 above Fabric2 when
      ' both are shown.
      If udtProject.Fabric1 <> "" And udtProjectSettings.Fabric1 = True Then
        Dim myRowFabric As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Fabric:"
        sData = udtProject.Fabric1
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtProject.Fabric2 <> "" And udtProjectSettings.Fabric2 = True Then
        Dim myRowFabric As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Fabric:"
        sData = udtProject.Fabric2
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtProject.Color <> "" And udtProjectSettings.Color = True Then
        Dim myRowColor As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Color:"
        sData = udtProject.Color
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtProject.Cost <> "" And udtProjectSettings.Cost = True Then
        Dim myRowStorage As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Cost:"
        sData = udtProject.Cost
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Active is unconditional and closes the table after any optional rows.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active:"
      sData = GetYesNo(udtProject.Active)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' With every optional field present, nRowIndex reaches 9, so 10 rows and 30 cells are
      ' styled.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Builds the publication summary: Category first, up to ten optional rows, then Active, giving 2
  ''' to 12 rows.
  ''' </summary>
  Friend Sub PublicationsSummaryTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      ' Category fills row 0 unconditionally.
      sLabel = "Category:"
      sData = udtBook.Category
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' The record field is Name2 and the printed label is "Title:".
      If udtBook.Name2 <> "" And udtBookSettings.Name2 = True Then
        Dim myTitleRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Title:"
        sData = udtBook.Name2
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.Authors <> "" And udtBookSettings.Authors = True Then
        Dim myAuthorsRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Authors:"
        sData = udtBook.Authors
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.Publisher <> "" And udtBookSettings.Publisher = True Then
        Dim myPublisherRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Publisher:"
        sData = udtBook.Publisher
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.Subject <> "" And udtBookSettings.Subject = True Then
        Dim mySubjectRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Subject:"
        sData = udtBook.Subject
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.Format <> "" And udtBookSettings.Format = True Then
        Dim myFormatRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Format:"
        sData = udtBook.Format
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.PubDate <> "" And udtBookSettings.PubDate = True Then
        Dim myPublishedRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Date/Issue:"
        sData = udtBook.PubDate
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.Cost <> "" And udtBookSettings.Cost = True Then
        Dim myCostRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Cost:"
        sData = udtBook.Cost
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.ISBN <> "" And udtBookSettings.ISBN = True Then
        Dim myIsbnRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "ISBN:"
        sData = udtBook.ISBN
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Loaned, like every optional row here, needs both a value and its enabled setting.
      If udtBook.Loaned <> "" And udtBookSettings.Loaned = True Then
        Dim myIsbnRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Loaned To:"
        sData = udtBook.Loaned
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtBook.Storage <> "" And udtBookSettings.Storage = True Then
        Dim myIsbnRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Storage:"
        sData = udtBook.Storage
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Active always follows the optional rows, landing at row 11 when all ten are shown.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active:"
      sData = GetYesNo(udtBook.Active)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' Bounds are inclusive, so at most 12 rows × 3 columns = 36 cells are styled.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Builds the source summary from udtVendor. No settings record is consulted: Name and Date
  ''' Created always fill rows 0 and 1, each of eleven contact fields adds a row only when
  ''' non-empty, and Active closes the table.
  ''' </summary>
  Friend Sub SourcesSummaryTable()
    Dim nColCount As Integer = 2
    Dim nRowIndex As Integer

    Try
      Dim nColIndex As Integer
      Dim nTableIndex As Integer = doc.Tables.Count
      Dim myTable As Table = doc.Tables.Create(doc.Range.End, 1, 3, AutoFitBehaviorType.AutoFitToWindow)
      Dim myTableCell As TableCell = Nothing

      myTable = doc.Tables(nTableIndex)

      sLabel = "Name:"
      sData = udtVendor.Name
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' The second row is unconditional, so every source table has at least Name, Date Created and
      ' Active.
      Dim myNewRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Date Created:"
      sData = udtVendor.DateEntered
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      ' Only emptiness decides whether a contact row appears; there is no per-field display
      ' setting here.
      If udtVendor.ContactName <> "" Then
        Dim myDirRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Contact:"
        sData = udtVendor.ContactName
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.Address1 <> "" Then
        Dim myDirRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Address:"
        sData = udtVendor.Address1
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.Address2 <> "" Then
        Dim myVendRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Address"
        sData = udtVendor.Address2
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.City <> "" Then
        Dim myVistsRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "City:"
        sData = udtVendor.City
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.State <> "" Then
        Dim myStartRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "State/Province:"
        sData = udtVendor.State
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.Zip <> "" Then
        Dim myFinishRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Zip/Postal Code:"
        sData = udtVendor.Zip
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.Country <> "" Then
        Dim myNeededRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Country:"
        sData = udtVendor.Country
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.Telephone <> "" Then
        Dim myTelRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Telephone:"
        sData = udtVendor.Telephone
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.Fax <> "" Then
        Dim myTelRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Fax:"
        sData = udtVendor.Fax
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.Email <> "" Then
        Dim myCostRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "eMail:"
        sData = udtVendor.Email
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      If udtVendor.URL <> "" Then
        Dim myCostRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
        nRowIndex += 1

        sLabel = "Website:"
        sData = udtVendor.URL
        AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)
      End If

      ' Active is always appended after the contact rows.
      Dim myNewTopicsRow As TableRow = myTable.Rows.InsertAfter(nRowIndex)
      nRowIndex += 1

      sLabel = "Active"
      ' The active flag comes from VendorActive and is turned into text by GetYesNo.
      sData = GetYesNo(udtVendor.VendorActive)
      AddTableCells(myTable, nRowIndex, "StepLabel", "TableBodyStyle", sLabel, sData)

      '--- set table cell style
      myTable.BeginUpdate()
      ' With all eleven contact fields filled, nRowIndex reaches 13, so 14 rows and 42 cells are
      ' styled.
      For nRowCount As Integer = 0 To nRowIndex
        For nColIndex = 0 To nColCount
          myTableCell = myTable.Rows(nRowCount).Cells(nColIndex)
          SetTableCells(myTableCell, nCellHeight, Color.White)
          ChangeCellLineStyle(myTableCell, 0)
        Next
      Next
      myTable.EndUpdate()

    Catch ex As Exception
      Dim myMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(myMethod, ex)
    End Try

  End Sub

End Module
