Imports System
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit


Imports Solrora.PeekABoo
Imports Solrora.PeekABoo.Data


Public Partial Class SearchPanel
    Inherits UserControl

#Region "Events"
    ''' 
    ''' <param name="item">Selected item.</param>
    Friend Delegate Sub ItemSelectedHandler(sender As Object, item As LabelPair)
#End Region
#Region "Member Variables"
    Private m_ThumbnailClick As ItemSelectedHandler

#End Region
#Region "Properties"

    Private PageIndex As Integer
    Private CountofCallToSearchService As Integer
    Private SearchResultCount As Integer

    ''' <summary>
    ''' This is a Windows Forms timer, so its ticks run on the UI thread.
    ''' </summary>
    Private WebCrawlScanTimer As Timer
    Private SearchLastWebDocument As String
    Private AutoScan As Boolean
    Private SearchingforLastWebDocument As Boolean
    Private SearchingforLastWebSite As Boolean
#End Region
#Region "Constructors"
    ''' <summary>
    ''' Initializes a new instance of the <see cref="SearchPanel" /> class.
    ''' </summary>
    Public Sub New()
        ' Required for Windows Form Designer support
        InitializeComponent()

        WebCrawlScanTimer = New Timer()
        ' 90000 ms gives a rescan every 90 seconds. The timer is created stopped, so the handler
        ' runs only after it is enabled.
        WebCrawlScanTimer.Interval = 90000
        AddHandler WebCrawlScanTimer.Tick, AddressOf WebCrawlScanTimer_Tick
    End Sub
#End Region


End Class
