' Holds the program's shared in-memory records: a module-level variable for each record kind and
' each report-settings kind, each typed by a structure declared below. These are Friend module
' fields, so any code in the assembly reads and writes the same single copy. A record can be
' filled in one place and read in another without passing it along. Seven inventory records have a
' matching settings structure whose Boolean flags mostly mirror the record's field names, plus
' Active, ReportWidth and Borders. Every structure is a value type, so assigning one variable to
' another copies its fields, but the arrays inside NewColor are still shared by reference.
Option Explicit On
Option Strict On

''' <summary>
''' Members of a Module are implicitly Shared, so these variables exist once for the whole process
''' and start at their structure defaults: Nothing for Strings and arrays, False for Booleans, zero
''' for numbers.
''' </summary>
Module modStructures
    ''' <summary>
    ''' The current book record; because it is a single shared value, editing one book and then
    ''' loading another overwrites it unless a copy is taken first.
    ''' </summary>
    Friend udtBook As NewBook
    Friend udtEmbroidery As NewEmbroidery
    Friend udtEquipment As NewEquipInfo
    Friend udtNotion As NewNotion
    Friend udtProject As NewProjectInfo
    Friend udtPattern As NewPatternInfo
    Friend udtFabric As NewMaterial
    Friend udtGlobal As NewGlobalSetting
    ''' <summary>
    ''' Shares its arrays with any copy made by plain assignment, unlike the other shared records.
    ''' </summary>
    Friend udtColor As NewColor
    Friend udtShow As NewShowSetting
    ''' <summary>
    ''' Width and Height stay zero until code fills them, so dividing by them before that would
    ''' fail.
    ''' </summary>
    Friend udtDisplay As NewDisplayRes
    Friend udtVendor As NewVendor
    Friend udtImage As NewImage
    Friend udtNotes As NewNotes
    ''' <summary>
    ''' The report text styles, dividers and margins. SetInitialReportSettings fills the styles
    ''' and dividers; frmReport sets the margins before each page setup.
    ''' </summary>
    Friend udtGuideText As NewGuideText

    ''' <summary>
    ''' The settings variables decide per field whether a value is shown; their flags default to
    ''' False, so a fresh settings value shows nothing until set.
    ''' </summary>
    Friend udtBookSettings As NewBookSettings
    Friend udtEmbroiderySettings As NewEmbroiderySettings
    Friend udtEquipmentSettings As NewEquipInfoSettings
    Friend udtNotionSettings As NewNotionSettings
    Friend udtProjectSettings As NewProjectInfoSettings
    Friend udtPatternSettings As NewPatternInfoSettings
    Friend udtFabricSettings As NewMaterialSettings

    ''' <summary>
    ''' Each descriptive field is a String, including PubDate and Cost, so no date or number
    ''' validation happens in this type.
    ''' </summary>
    Friend Structure NewBook
        Dim Active As Boolean
        Dim Name As String
        Dim Name2 As String
        Dim Authors As String
        Dim Publisher As String
        Dim PubDate As String
        Dim Cost As String
        Dim Storage As String
        Dim Loaned As String
        Dim Category As String
        Dim Notes As String
        Dim Source As String
        Dim Subject As String
        Dim ISBN As String
        Dim Description As String
        Dim Format As String
        ''' <summary>
        ''' Image1 to Image4 are plain Strings; what they hold and how they are resolved is decided
        ''' by the code that reads them.
        ''' </summary>
        Dim Image1 As String
        Dim Image2 As String
        Dim Image3 As String
        Dim Image4 As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Flags pair one-to-one with NewBook's String fields by name. There is no flag for Upgraded,
    ''' and ReportWidth is a String, not a number.
    ''' </summary>
    Friend Structure NewBookSettings
        Dim Active As Boolean
        Dim ReportWidth As String
        Dim Borders As Boolean
        Dim Name As Boolean
        Dim Name2 As Boolean
        Dim Authors As Boolean
        Dim Publisher As Boolean
        Dim PubDate As Boolean
        Dim Cost As Boolean
        Dim Storage As Boolean
        Dim Loaned As Boolean
        Dim Category As Boolean
        Dim Notes As Boolean
        Dim Source As Boolean
        Dim Subject As Boolean
        Dim ISBN As Boolean
        Dim Description As Boolean
        Dim Format As Boolean
        Dim Image1 As Boolean
        Dim Image2 As Boolean
        Dim Image3 As Boolean
        Dim Image4 As Boolean
    End Structure
    ''' <summary>
    ''' A named palette with three array fields. NumColors is a separate Integer and nothing here
    ''' derives it from the array lengths.
    ''' </summary>
    Friend Structure NewColor
        Dim Name As String
        Dim NumColors As Integer
        ''' <summary>
        ''' Uses the As Type() form while ColorCode and ColorName use Name() As Type. Both declare
        ''' an array that is Nothing until sized with ReDim or assigned.
        ''' </summary>
        Dim Color As System.Drawing.Color()
        Dim ColorCode() As String
        Dim ColorName() As String
    End Structure
    Friend Structure NewDisplayRes
        Dim Width As Integer
        Dim Height As Integer
    End Structure
    ''' <summary>
    ''' An embroidery design record. Like the other inventory records, Active and Upgraded are its
    ''' only Boolean fields; the rest are Strings.
    ''' </summary>
    Friend Structure NewEmbroidery
        Dim Active As Boolean
        Dim Name As String
        Dim Category As String
        Dim Artist As String
        Dim Company As String
        Dim Description As String
        Dim Colors As String
        Dim Dimensions As String
        Dim StitchCount As String
        Dim ColorStops As String
        Dim Formats As String
        Dim Source As String
        Dim Price As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Notes As String
        Dim ColorName As String
        Dim ColorFamily As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Mirrors NewEmbroidery except that it has no ColorName flag and adds ColorPalette, which has
    ''' no matching String field in the record.
    ''' </summary>
    Friend Structure NewEmbroiderySettings
        Dim Active As Boolean
        Dim ReportWidth As String
        Dim Borders As Boolean
        Dim Name As Boolean
        Dim Category As Boolean
        Dim ColorFamily As Boolean
        Dim Artist As Boolean
        Dim Company As Boolean
        Dim Description As Boolean
        Dim Colors As Boolean
        Dim Dimensions As Boolean
        Dim StitchCount As Boolean
        Dim ColorStops As Boolean
        Dim Formats As Boolean
        Dim Source As Boolean
        Dim Price As Boolean
        Dim Image1 As Boolean
        Dim Image2 As Boolean
        Dim Notes As Boolean
        Dim ColorPalette As Boolean
    End Structure
    ''' <summary>
    ''' Quantity and QtyLeft are Strings, so a remaining count such as "3" must be converted before
    ''' it can be compared or decremented.
    ''' </summary>
    Friend Structure NewEquipInfo
        Dim Active As Boolean
        Dim Name As String
        Dim Storage As String
        Dim Type As String
        Dim Mfg As String
        Dim Model As String
        Dim Serial As String
        Dim Warranty As String
        Dim Description As String
        Dim Dimensions As String
        Dim Accessories As String
        Dim Source As String
        Dim Price As String
        Dim Quantity As String
        Dim QtyLeft As String
        Dim DatePurchased As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Notes As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Flag names match NewEquipInfo's fields one for one, QtyLeft included, apart from Active and
    ''' Upgraded.
    ''' </summary>
    Friend Structure NewEquipInfoSettings
        Dim Active As Boolean
        Dim ReportWidth As String
        Dim Borders As Boolean
        Dim Name As Boolean
        Dim Storage As Boolean
        Dim Type As Boolean
        Dim Mfg As Boolean
        Dim Model As Boolean
        Dim Serial As Boolean
        Dim Warranty As Boolean
        Dim Description As Boolean
        Dim Dimensions As Boolean
        Dim Accessories As Boolean
        Dim Source As Boolean
        Dim Price As Boolean
        Dim Quantity As Boolean
        Dim QtyLeft As Boolean
        Dim DatePurchased As Boolean
        Dim Image1 As Boolean
        Dim Image2 As Boolean
        Dim Notes As Boolean
    End Structure
    ''' <summary>
    ''' Program-wide settings mixing identity, paths, unit choices and window placement in one
    ''' shared value.
    ''' </summary>
    Friend Structure NewGlobalSetting
        Dim Program As String
        Dim SkinName As String
        Dim ProgramTitle As String
        Dim LicenseID As Integer
        Dim LicensePW As String
        Dim Name As String
        Dim Telephone As String
        Dim Email As String
        Dim SessionCode As String
        Dim ComputerID As Integer
        Dim BackUpPath As String
        ''' <summary>
        ''' The unit choice is kept in several parallel forms (Integer, Double, full String and
        ''' abbreviation); nothing here keeps them consistent, so code that changes one should set
        ''' the others.
        ''' </summary>
        Dim iUnits As Integer
        Dim dUnits As Double
        Dim sUnits As String
        Dim RoundUnits As Integer
        Dim sUnitsAbr As String
        Dim WindowState As Integer
        Dim LastOpenPath As String
        Dim LastSavePath As String
        Dim SaveFiles As Boolean
        Dim LastUpdate As String
        Dim Borders As Boolean
        Dim Upgraded As Boolean
        Dim LaunchInstance As Boolean
        ''' <summary>
        ''' Size and Point are structures, so these start as Size.Empty and Point.Empty, a zero size
        ''' at the origin, until saved values are loaded.
        ''' </summary>
        Dim formMainSize As System.Drawing.Size
        Dim formMainPt As System.Drawing.Point
        Dim formHelpSize As System.Drawing.Size
        Dim formHelpPt As System.Drawing.Point
    End Structure
    ''' <summary>
    ''' Report text styling where each font is kept as a name String plus a separate Single size, so
    ''' a Font object has to be built from the pair when drawing.
    ''' </summary>
    Friend Structure NewGuideText
        Dim sSectionTitleFont As String
        Dim sStepLabelFont As String
        Dim sBodyFont As String
        Dim sTableBodyFont As String
        Dim sBulletFont As String
        Dim SectionTitleFontSize As Single
        Dim StepLabelFontSize As Single
        Dim BodyFontSize As Single
        Dim TableBodyFontSize As Single
        Dim BulletFontSize As Single
        Dim SectionDividerFontSize As Single
        ''' <summary>
        ''' Color fields default to Color.Empty until SetInitialReportSettings or other code assigns
        ''' them.
        ''' </summary>
        Dim cSectionTitleColor As System.Drawing.Color
        Dim cStepLabelColor As System.Drawing.Color
        Dim cBodyColor As System.Drawing.Color
        Dim cTableBodyColor As System.Drawing.Color
        Dim cBulletColor As System.Drawing.Color
        Dim cSectionDividerColor As System.Drawing.Color
        ''' <summary>
        ''' BulletSymbol and iSectionDividerStyle are plain Integers; their meaning is set by the
        ''' code that renders them.
        ''' </summary>
        Dim BulletSymbol As Integer
        Dim iSectionDividerStyle As Integer
        Dim IncludeSectionDividers As Boolean
        ''' <summary>
        ''' Page margins, read by SetRTFPageStyle in the page's unit (millimetres when metric, else
        ''' inches).
        ''' </summary>
        Dim marginLeft As Single
        Dim marginRight As Single
        Dim marginTop As Single
        Dim marginBottom As Single
    End Structure
    ''' <summary>
    ''' Image display options. All default to off with Rotate at zero, so a fresh value leaves an
    ''' image unchanged.
    ''' </summary>
    Friend Structure NewImage
        Dim Resize As Boolean
        Dim Rotate As Integer
        Dim FlipH As Boolean
        Dim FlipV As Boolean
    End Structure
    ''' <summary>
    ''' The fabric record used by udtFabric. Width, Length, Weight and the stretch values are free
    ''' text, so units are not enforced by this type.
    ''' </summary>
    Friend Structure NewMaterial
        Dim Active As Boolean
        Dim Name As String
        Dim Storage As String
        Dim ColorFamily As String
        Dim Construction As String
        Dim Description As String
        Dim Colors As String
        Dim Fibers As String
        Dim Width As String
        Dim Weight As String
        Dim TopSelvage As String
        Dim BottomSelvage As String
        Dim Direction As String
        Dim SpreadType As String
        Dim Length As String
        Dim Size As String
        Dim ColorName As String
        Dim Care As String
        Dim HStretch As String
        Dim VStretch As String
        Dim Source As String
        Dim Price As String
        Dim Quantity As String
        Dim QuantityLeft As String
        ''' <summary>
        ''' Units is stored per record as text, separate from the global unit fields in
        ''' NewGlobalSetting.
        ''' </summary>
        Dim Units As String
        Dim DatePurchased As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Mirrors NewMaterial's fields with no ColorName flag and an added ColorPalette flag.
    ''' </summary>
    Friend Structure NewMaterialSettings
        Dim Active As Boolean
        Dim ReportWidth As String
        Dim Borders As Boolean
        Dim Name As Boolean
        Dim Storage As Boolean
        Dim Construction As Boolean
        Dim Description As Boolean
        Dim Fibers As Boolean
        Dim Width As Boolean
        Dim Weight As Boolean
        Dim TopSelvage As Boolean
        Dim BottomSelvage As Boolean
        Dim Direction As Boolean
        Dim ColorFamily As Boolean
        Dim SpreadType As Boolean
        Dim Length As Boolean
        Dim Size As Boolean
        Dim Care As Boolean
        Dim HStretch As Boolean
        Dim VStretch As Boolean
        Dim Colors As Boolean
        Dim ColorPalette As Boolean
        Dim Source As Boolean
        Dim Price As Boolean
        Dim Quantity As Boolean
        Dim QuantityLeft As Boolean
        Dim Units As Boolean
        Dim DatePurchased As Boolean
        Dim Image1 As Boolean
        Dim Image2 As Boolean
    End Structure
    ''' <summary>
    ''' Ten title/text pairs are separate named fields rather than arrays, so code must name each
    ''' field to loop over them and cannot index them.
    ''' </summary>
    Friend Structure NewNotes
        Dim Note1 As String
        Dim Note2 As String
        Dim Note3 As String
        Dim Note4 As String
        Dim Note5 As String
        Dim Note6 As String
        Dim Note7 As String
        Dim Note8 As String
        Dim Note9 As String
        Dim Note10 As String
        Dim NoteText1 As String
        Dim NoteText2 As String
        Dim NoteText3 As String
        Dim NoteText4 As String
        Dim NoteText5 As String
        Dim NoteText6 As String
        Dim NoteText7 As String
        Dim NoteText8 As String
        Dim NoteText9 As String
        Dim NoteText10 As String
        Dim GeneralNotes As String
        ''' <summary>
        ''' The only non-String member; it defaults to False.
        ''' </summary>
        Dim CustomNotes As Boolean
    End Structure
    ''' <summary>
    ''' Shares most field names with NewMaterial, plus Type, but is a distinct type, so one cannot
    ''' be assigned to the other.
    ''' </summary>
    Friend Structure NewNotion
        Dim Active As Boolean
        Dim Name As String
        Dim Storage As String
        Dim Construction As String
        Dim Type As String
        Dim ColorFamily As String
        Dim Width As String
        Dim Length As String
        Dim Weight As String
        Dim Size As String
        Dim Description As String
        Dim Colors As String
        Dim ColorName As String
        Dim Fibers As String
        Dim Care As String
        Dim Source As String
        Dim Price As String
        Dim Quantity As String
        Dim QuantityLeft As String
        Dim Units As String
        Dim DatePurchased As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Like NewMaterialSettings, this has no ColorName flag and adds ColorPalette.
    ''' </summary>
    Friend Structure NewNotionSettings
        Dim Active As Boolean
        Dim ReportWidth As String
        Dim Borders As Boolean
        Dim Name As Boolean
        Dim Storage As Boolean
        Dim Construction As Boolean
        Dim Type As Boolean
        Dim ColorFamily As Boolean
        Dim Width As Boolean
        Dim Length As Boolean
        Dim Weight As Boolean
        Dim Size As Boolean
        Dim Description As Boolean
        Dim Colors As Boolean
        Dim ColorPalette As Boolean
        Dim Fibers As Boolean
        Dim Care As Boolean
        Dim Source As Boolean
        Dim Price As Boolean
        Dim Quantity As Boolean
        Dim QuantityLeft As Boolean
        Dim Units As Boolean
        Dim DatePurchased As Boolean
        Dim Image1 As Boolean
        Dim Image2 As Boolean
    End Structure
    ''' <summary>
    ''' Width1/Qty1 and Width2/Qty2 are two fixed slots held as Strings, so a third width would need
    ''' new fields in both this and NewPatternInfoSettings.
    ''' </summary>
    Friend Structure NewPatternInfo
        Dim Active As Boolean
        Dim Num As String
        Dim Name As String
        Dim Company As String
        Dim Category As String
        Dim SizeRange As String
        Dim Storage As String
        Dim Zippers As String
        Dim Buttons As String
        Dim Snaps As String
        Dim Hooks As String
        Dim Fabrics As String
        Dim Notions As String
        Dim Width1 As String
        Dim Qty1 As String
        Dim Width2 As String
        Dim Qty2 As String
        Dim Description As String
        Dim BodyType As String
        Dim Price As String
        Dim Notes As String
        Dim Source As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Image3 As String
        Dim Image4 As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Contains every field name of NewPatternInfo apart from Active and Upgraded. Price sits
    ''' earlier here than in the record, which matters only to code that relies on field order.
    ''' </summary>
    Friend Structure NewPatternInfoSettings
        Dim Active As Boolean
        Dim ReportWidth As String
        Dim Borders As Boolean
        Dim Num As Boolean
        Dim Name As Boolean
        Dim Company As Boolean
        Dim Category As Boolean
        Dim SizeRange As Boolean
        Dim Price As Boolean
        Dim Storage As Boolean
        Dim Zippers As Boolean
        Dim Buttons As Boolean
        Dim Snaps As Boolean
        Dim Hooks As Boolean
        Dim Fabrics As Boolean
        Dim Notions As Boolean
        Dim Width1 As Boolean
        Dim Qty1 As Boolean
        Dim Width2 As Boolean
        Dim Qty2 As Boolean
        Dim Description As Boolean
        Dim BodyType As Boolean
        Dim Notes As Boolean
        Dim Source As Boolean
        Dim Image1 As Boolean
        Dim Image2 As Boolean
        Dim Image3 As Boolean
        Dim Image4 As Boolean
    End Structure
    ''' <summary>
    ''' Start and Finish are Strings, so their ordering by date needs parsing first.
    ''' </summary>
    Friend Structure NewProjectInfo
        Dim Active As Boolean
        Dim Name As String
        Dim Type As String
        Dim Start As String
        Dim Finish As String
        Dim Pattern As String
        Dim ProjectSize As String
        Dim Fabric1 As String
        Dim Fabric2 As String
        Dim Color As String
        Dim Inspiration As String
        Dim Description As String
        Dim Embellishment As String
        Dim Cost As String
        Dim Notes As String
        Dim Image1 As String
        Dim Image2 As String
        Dim Image3 As String
        Dim Image4 As String
        Dim Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Flags pair with NewProjectInfo's fields in the same order.
    ''' </summary>
    Friend Structure NewProjectInfoSettings
        Dim Active As Boolean
        Dim ReportWidth As String
        Dim Borders As Boolean
        Dim Name As Boolean
        Dim Type As Boolean
        Dim Start As Boolean
        Dim Finish As Boolean
        Dim Pattern As Boolean
        Dim ProjectSize As Boolean
        Dim Fabric1 As Boolean
        Dim Fabric2 As Boolean
        Dim Color As Boolean
        Dim Inspiration As Boolean
        Dim Description As Boolean
        Dim Embellishment As Boolean
        Dim Cost As Boolean
        Dim Notes As Boolean
        Dim Image1 As Boolean
        Dim Image2 As Boolean
        Dim Image3 As Boolean
        Dim Image4 As Boolean
    End Structure
    ''' <summary>
    ''' View filter choices held as Strings, with Booleans for vendor, update and tree-expansion
    ''' switches.
    ''' </summary>
    Friend Structure NewShowSetting
        Dim ShowView As String
        Dim ShowConstruction As String
        Dim ShowColorFamily As String
        Dim ShowType As String
        Dim ShowCompany As String
        Dim ShowBodyType As String
        Dim ShowCategory As String
        Dim ShowAuthor As String
        Dim ShowPublisher As String
        Dim ShowSubject As String
        Dim ShowFormats As String
        Dim ShowAllVendors As Boolean
        Dim ShowUpdate As Boolean
        Dim TreeExpand As Boolean
        ''' <summary>
        ''' Date fields default to Date.MinValue, so an unset range reads as the earliest possible
        ''' date for both ends.
        ''' </summary>
        Dim ShowTo As Date
        Dim ShowFrom As Date
    End Structure
    ''' <summary>
    ''' Unlike the inventory records, the active flag here is named VendorActive and is the last
    ''' field, so generic code cannot read it as Active.
    ''' </summary>
    Friend Structure NewVendor
        Dim DateEntered As String
        Dim Name As String
        Dim ContactName As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim Zip As String
        Dim State As String
        Dim Country As String
        Dim Telephone As String
        Dim Fax As String
        Dim Email As String
        Dim URL As String
        Dim Notes As String
        Dim VendorActive As Boolean
    End Structure
End Module
