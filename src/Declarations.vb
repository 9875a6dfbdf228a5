' Holds the module-wide shared state for the program: status flags, return values, current
' fiscal-year dates, single masterfile records and lookup caches. Every member is Friend and
' module-level, so any code in the same assembly reads and writes the same instances. The
' dictionaries and tables are created when the module initializes. Nothing here sets the flags, so
' their meaning comes from the code that uses them.
Option Explicit On

Imports QSSNETBase
Imports TELTANORNetDatabases.Clsdefault         'entire database
Imports QSSNETShared
Imports TELTANORSystem.Databases.FMSSYS
Imports TELTANORSystem.Databases.GLDSYS
Imports TELTANORSystem.TELTANORNetBase

Module Declarations
    Friend TabStates As TabStates_Struct
    Friend strRetMsg As String
    ''' <summary>
    ''' Holds the current fiscal year and application date in the AppDatesType layout declared
    ''' below.
    ''' </summary>
    Friend APPDateCurFY As AppDatesType
    Friend intFieldErr As Integer
    Friend intAcctStat As Integer
    Friend strRetAcct As String
    Friend booError As Boolean
    Friend booDontDirty As Boolean
    Friend booValidate As Boolean
    Friend booClearSettingsOnExit As Boolean
    Friend booValidAcctClass As Boolean
    Friend booValidRecord As Boolean
    Friend booValidFile As Boolean
    Friend booServerResponse As Boolean
    Friend booInitializing As Boolean


    Friend objDistrict As DISTRICT
    Friend objDARExpected As D_AR_EXPECTED
    ''' <summary>
    ''' Array of D_AR_EXPECTED records, kept separately from the single objDARExpected record.
    ''' </summary>
    Friend arrDARExpected() As D_AR_EXPECTED
    Friend objOdometer As ODOMETER
    Friend objCSSFOption As CSSF_OPTION
    Friend objCAFieldDef As CA_FIELD_DEF
    Friend Preset As ProcessPreset = New ProcessPreset
    Friend PresetSystem As String = "REPFIN"


#Region "Dictionaries"

    ''' <summary>
    ''' Created empty at module initialization, so they start out non-Nothing; string keys map to
    ''' IMasterfileRetriever, letting different record types share one value type.
    ''' </summary>
    Friend dctDistrict As Dictionary(Of String, IMasterfileRetriever) = New Dictionary(Of String, IMasterfileRetriever)
    Friend dctMFieldMaster As Dictionary(Of String, IMasterfileRetriever) = New Dictionary(Of String, IMasterfileRetriever)
    Friend dctProgramOption As Dictionary(Of String, IMasterfileRetriever) = New Dictionary(Of String, IMasterfileRetriever)
    ''' <summary>
    ''' Unlike its neighbours, this dictionary stores concrete D_AR_RECEIVED values rather than the
    ''' interface.
    ''' </summary>
    Friend dctDARReceived As Dictionary(Of String, D_AR_RECEIVED) = New Dictionary(Of String, D_AR_RECEIVED)
    Friend dctFassetSite As Dictionary(Of String, IMasterfileRetriever) = New Dictionary(Of String, IMasterfileRetriever)
    Friend dctPerPayLoc As Dictionary(Of String, IMasterfileRetriever) = New Dictionary(Of String, IMasterfileRetriever)
    Friend dctGLDICRules As Dictionary(Of String, IMasterfileRetriever) = New Dictionary(Of String, IMasterfileRetriever)
    Friend dctFassetCategory As Dictionary(Of String, IMasterfileRetriever) = New Dictionary(Of String, IMasterfileRetriever)

#End Region

#Region "Data Tables"

    Friend dtPOType As DataTable = New DataTable("dtPOType")
    Friend dtqlstBxFrom As DataTable = New DataTable("dtqlstBxFrom")
    ''' <summary>
    ''' Starts False, and dtqlstBxFrom above is created with a name but no columns.
    ''' </summary>
    Friend booqlstBxFromColumnsAdded As Boolean = False

#End Region


#Region "Structs"
    Friend Structure AppDatesType
        Dim fy_no As Integer
        Dim App_date As Date
        Dim fy_date_beg As Date
        Dim fy_date_end As Date
    End Structure

    Friend Structure DirtyRecs_Struct
        Dim ARS010 As Boolean
        Dim ARS020 As Boolean
    End Structure

    ''' <summary>
    ''' Numbering starts at 1, so an unset OptionType variable holds 0 and matches no member.
    ''' </summary>
    Friend Enum OptionType
        Add = 1
        Change = 2
        Delete = 3
        Inspect = 4
    End Enum

    ''' <summary>
    ''' Uses the same two field names as DirtyRecs_Struct, but holds Integer values instead of
    ''' Boolean flags.
    ''' </summary>
    Friend Structure TabStates_Struct
        Dim ARS010 As Integer
        Dim ARS020 As Integer
    End Structure
#End Region

End Module
