' A Windows Forms user control, declared as a designer-generated partial class, that fulfils the
' summary interface contract. It holds WithEvents references to its picture boxes, labels, panels,
' wait panel, background worker and menu strip. Alongside these it keeps public decimal totals, an
' uncertainty table and a popup reference that outside code can read or set directly. Its only
' logic releases the designer component container and then hands disposal to the base control.
Imports System.ComponentModel
Imports DataFacade
Imports Aspose.Words
Imports Aspose.Words.Tables


Imports System.Data.SqlClient
Imports Aspose.Words.Drawing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SummaryGrave
    Inherits System.Windows.Forms.UserControl
    Implements CarbonModeling.SummaryInterface

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so procedures can attach to its events with Handles
    ''' clauses, and assigning a new instance to a field moves those handlers to that instance.
    ''' </summary>
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents ScopeTwoLabel As System.Windows.Forms.Label
    Friend WithEvents ScopeThreeLabel As System.Windows.Forms.Label
    Friend WithEvents ScopeOneLabel As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents WoodEditLabel As System.Windows.Forms.Label
    Friend WithEvents WoodPercentLabel As System.Windows.Forms.Label
    Friend WithEvents NotesLabel3 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel8 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel6 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel4 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel9 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel7 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel5 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel2 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel1 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel10 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents WaitPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    ''' <summary>
    ''' BackgroundWorker raises DoWork on a pool thread, so a handler that touches these labels must
    ''' marshal back to the UI thread. The ProgressChanged and RunWorkerCompleted events return to
    ''' the UI thread when the worker was started from it.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents WoodMissingLabel As System.Windows.Forms.Label
    Friend WithEvents ModelDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadDataToFICATWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcrobatFormatpdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelFormatxlsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This field has no initializer, so it stays Nothing until a caller assigns it, and reading it
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Public _DataFacade As DataFacade.DataFacade
    ''' <summary>
    ''' These Decimal totals start at zero and have no validation or locking, so callers can set
    ''' them in any order. Values written from a worker thread are not coordinated with UI reads.
    ''' </summary>
    Public _LandBasedCarbonTotal As Decimal
    Public _CarbonInProductTotal As Decimal
    Public _ForestCarbonFlux As Decimal
    Public _EmissionTotal As Decimal
    Public _EmissionDirectTotal As Decimal
    Public _EmissionIndirectTotal As Decimal
    Public _ManufacturingTotal As Decimal
    Public _ManufacturingDirectTotal As Decimal
    Public _ManufacturingIndirectTotal As Decimal
    ''' <summary>
    ''' This starts as Nothing, so a table must be assigned before any rows are read.
    ''' </summary>
    Public _UncertaintyData As DataTable
    Public myWoodPopup As WoodPercentagePopup


    'Defines all Members Public to the class
    Public _AvoidedCombustion As Decimal
    ''' <summary>
    ''' The avoided amounts are split across five separate fields, and each stays zero until it is
    ''' set.
    ''' </summary>
    Public _AvoidedRecycled As Decimal
    Public _AvoidedExports As Decimal
    Public _AvoidedOtherDirect As Decimal
    Public _AvoidedOtherIndirect As Decimal

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, never from the finalizer,
        ' so the managed container is released only in that case. The Nothing check covers a
        ' control that never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True. This lets the base control release
        ' its own resources after the container is gone.
        MyBase.Dispose(disposing)
    End Sub

End Class
