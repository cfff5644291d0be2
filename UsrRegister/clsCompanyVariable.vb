' Bundles session values in one object so other code can pass them around together: company, user,
' year, version and database connection settings. Every member is a property over a private field
' with no checks, so each value is only what a caller last stored. Strings start as Nothing,
' integers at 0, booleans at False and PDt at Date's default. SQL Server names and credentials sit
' beside Access file paths, with pDataBase_Type as a separate string. Nothing in this class
' chooses between the two database sets or validates any value.
Imports System
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Security
Imports System.Management

Public Class clsCompanyVariable

    ''' <summary>
    ''' Integer with no defined values or range check here; it reads 0 until a caller sets it.
    ''' </summary>
    Public Property Application_Initialize() As Integer
        Get
            Return m_Application_Initialize
        End Get
        Set(ByVal value As Integer)
            m_Application_Initialize = value
        End Set
    End Property
    Private m_Application_Initialize As Integer

    Public Property pDataBase_Type() As String
        Get
            Return m_pDataBase_Type
        End Get
        Set(ByVal value As String)
            m_pDataBase_Type = value
        End Set
    End Property
    Private m_pDataBase_Type As String

    ''' <summary>
    ''' Stored exactly as given, with no transformation. It is used together with pSqlUserNm and
    ''' pSqlServerNm only by whatever code reads all three.
    ''' </summary>
    Public Property pSqlPass() As String
        Get
            Return m_pSqlPass
        End Get
        Set(ByVal value As String)
            m_pSqlPass = value
        End Set
    End Property
    Private m_pSqlPass As String

    ''' <summary>
    ''' Integer code kept apart from the string pCompNm; setting one never changes the other.
    ''' </summary>
    Public Property pCompCode() As Integer
        Get
            Return m_pCompCode
        End Get
        Set(ByVal value As Integer)
            m_pCompCode = value
        End Set
    End Property
    Private m_pCompCode As Integer

    ''' <summary>
    ''' pUserId and pUserNM are independent fields, so a caller must set both to keep them
    ''' consistent.
    ''' </summary>
    Public Property pUserId() As Integer
        Get
            Return m_pUserId
        End Get
        Set(ByVal value As Integer)
            m_pUserId = value
        End Set
    End Property
    Private m_pUserId As Integer

    Public Property pUserNM() As String
        Get
            Return m_pUserNM
        End Get
        Set(ByVal value As String)
            m_pUserNM = value
        End Set
    End Property
    Private m_pUserNM As String

    Public Property pCompNm() As String
        Get
            Return m_pCompNm
        End Get
        Set(ByVal value As String)
            m_pCompNm = value
        End Set
    End Property
    Private m_pCompNm As String

    Public Property pPass() As String
        Get
            Return m_pPass
        End Get
        Set(ByVal value As String)
            m_pPass = value
        End Set
    End Property
    Private m_pPass As String

    ''' <summary>
''' Used for SQL Server Machine Name
''' </summary>
''' <remarks></remarks>
    Public Property pSqlServerNm() As String
        Get
            Return m_pSqlServerNm
        End Get
        Set(ByVal value As String)
            m_pSqlServerNm = value
        End Set
    End Property
    Private m_pSqlServerNm As String
    ''' <summary>
''' Used for Company Wise Microsoft SQL server database name
''' </summary>
''' <remarks></remarks>
    Public Property pSqlCompDbNm() As String
        Get
            Return m_pSqlCompDbNm
        End Get
        Set(ByVal value As String)
            m_pSqlCompDbNm = value
        End Set
    End Property
    Private m_pSqlCompDbNm As String
    ''' <summary>
    ''' Main database name, held beside the per-company pSqlCompDbNm; both are plain strings with no
    ''' check that they differ.
    ''' </summary>
    Public Property pSqlMainDbNm() As String
        Get
            Return m_pSqlMainDbNm
        End Get
        Set(ByVal value As String)
            m_pSqlMainDbNm = value
        End Set
    End Property
    Private m_pSqlMainDbNm As String
    ''' <summary>
    ''' Integer identifier, while pCurentYear is a String; nothing here links the two.
    ''' </summary>
    Public Property pYearId() As Integer
        Get
            Return m_pYearId
        End Get
        Set(ByVal value As Integer)
            m_pYearId = value
        End Set
    End Property
    Private m_pYearId As Integer

    Public Property pVersion() As String
        Get
            Return m_pVersion
        End Get
        Set(ByVal value As String)
            m_pVersion = value
        End Set
    End Property
    Private m_pVersion As String
    ''' <summary>
    ''' Any Integer is accepted, because no mode values are defined or checked in this class.
    ''' </summary>
    Public Property pMode() As Integer
        Get
            Return m_pMode
        End Get
        Set(ByVal value As Integer)
            m_pMode = value
        End Set
    End Property
    Private m_pMode As Integer

    Public Property pSqlUserNm() As String
        Get
            Return m_pSqlUserNm
        End Get
        Set(ByVal value As String)
            m_pSqlUserNm = value
        End Set
    End Property
    Private m_pSqlUserNm As String
    ''' <summary>
    ''' Kept as text rather than Date, so comparing two of these compares strings. That matches date
    ''' order only if callers use a sortable format.
    ''' </summary>
    Public Property pStartDate() As String
        Get
            Return m_pStartDate
        End Get
        Set(ByVal value As String)
            m_pStartDate = value
        End Set
    End Property
    Private m_pStartDate As String

    Public Property pEndDate() As String
        Get
            Return m_pEndDate
        End Get
        Set(ByVal value As String)
            m_pEndDate = value
        End Set
    End Property
    Private m_pEndDate As String

    Public Property pCurentYear() As String
        Get
            Return m_pCurentYear
        End Get
        Set(ByVal value As String)
            m_pCurentYear = value
        End Set
    End Property
    Private m_pCurentYear As String

    ''' <summary>
    ''' Boolean flag that stays False until a caller sets it.
    ''' </summary>
    Public Property pClosedYear() As Boolean
        Get
            Return m_pClosedYear
        End Get
        Set(ByVal value As Boolean)
            m_pClosedYear = value
        End Set
    End Property
    Private m_pClosedYear As Boolean
    ''' <summary>
    ''' Plain string storage with no format check on set.
    ''' </summary>
    Public Property pRegKey() As String
        Get
            Return m_pRegKey
        End Get
        Set(ByVal value As String)
            m_pRegKey = value
        End Set
    End Property
    Private m_pRegKey As String
    ''' <summary>
    ''' pCompAdd and pCompAdd2 are two separate text fields, each Nothing until set.
    ''' </summary>
    Public Property pCompAdd() As String
        Get
            Return m_pCompAdd
        End Get
        Set(ByVal value As String)
            m_pCompAdd = value
        End Set
    End Property
    Private m_pCompAdd As String
    Public Property pCompAdd2() As String
        Get
            Return m_pCompAdd2
        End Get
        Set(ByVal value As String)
            m_pCompAdd2 = value
        End Set
    End Property
    Private m_pCompAdd2 As String
    ''' <summary>
    ''' The only Date-typed member; before it is set it holds Date's default value, not the current
    ''' date.
    ''' </summary>
    Public Property PDt() As Date
        Get
            Return m_PDt
        End Get
        Set(ByVal value As Date)
            m_PDt = value
        End Set
    End Property
    Private m_PDt As Date

    ''' <summary>
''' Used For Access DataBase Path
''' </summary>
''' <remarks></remarks>
    Public Property pAccess_DataBase_Path() As String
        Get
            Return m_pAccess_DataBase_Path
        End Get
        Set(ByVal value As String)
            m_pAccess_DataBase_Path = value
        End Set
    End Property
    ''' <summary>
    ''' Paired with the main-database path below in the same way that pSqlCompDbNm pairs with
    ''' pSqlMainDbNm.
    ''' </summary>
    Private m_pAccess_DataBase_Path As String
    ''' <summary>
    ''' Used For Access Main DataBase Path
    ''' </summary>
    ''' <remarks></remarks>
    Public Property pAccess_Main_DataBase_Path() As String
        Get
            Return m_pAccess_Main_DataBase_Path
        End Get
        Set(ByVal value As String)
            m_pAccess_Main_DataBase_Path = value
        End Set
    End Property
    Private m_pAccess_Main_DataBase_Path As String

End Class
