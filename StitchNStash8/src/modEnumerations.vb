''' <summary>
''' Named values for the numbers the program passes around. All are Integer based, so they can be
''' handed to CustomBox's Integer style and compared with the Integer globals.
''' </summary>
Module modEnumerations

    ''' <summary>
    ''' The kinds of record; the values are those the welcome screen puts in giWelcomeFlag.
    ''' </summary>
    Friend Enum ReportsEnum As Integer
        Fabrics = 0
        Notions = 1
        Patterns = 2
        Books = 3
        Embroidery = 4
        Equipment = 5
        Projects = 6
        Vendors = 7
    End Enum

    ''' <summary>
    ''' giReportType: the Tag of the "Active Records Only" report item.
    ''' </summary>
    Friend Enum ReportTypeEnum As Integer
        Active = 1
    End Enum

    ''' <summary>
    ''' The report items' Tags: the selected record, or all the active records.
    ''' </summary>
    Friend Enum eReportType As Integer
        OneItem = 0
        AllItems = 1
    End Enum

    'CustomBox styles: 1 shows OK only, 2 shows Yes and No
    Friend Enum eMessageBoxButtons As Integer
        OK = 1
        YesNo = 2
    End Enum

    Friend Enum eCustomBox As Integer
        Okay = 1
        YesNo = 2
    End Enum

    Friend Enum eMsgBoxStyle As Integer
        YesNo = 2
    End Enum

    ''' <summary>
    ''' udtGlobal.iUnits: 0 inches, 1 centimetres.
    ''' </summary>
    Friend Enum eUNITS As Integer
        METRIC = 1
    End Enum

End Module
