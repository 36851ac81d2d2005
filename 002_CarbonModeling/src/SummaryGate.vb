' Declares part of a designer-generated user control implementing SummaryInterface that holds
' decimal carbon, emission and manufacturing totals, an uncertainty table and publicly settable
' avoided amounts, and frees its designer components on disposal.
Imports DataFacade
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SummaryGate
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ExcelFormatxlsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Totals are private Decimal fields, so only this partial class reads or writes them.
    ''' </summary>
    Private _LandBasedCarbonTotal As Decimal
    Private _CarbonInProductTotal As Decimal
    Private _ForestCarbonFlux As Decimal

    Private _EmissionTotal As Decimal
    Private _EmissionDirectTotal As Decimal
    Private _EmissionIndirectTotal As Decimal

    Private _ManufacturingTotal As Decimal
    Private _ManufacturingDirectTotal As Decimal
    Private _ManufacturingIndirectTotal As Decimal

    Private _UncertaintyData As DataTable

#Region "Calculate and Display Results"

    Private myWoodPopup As WoodPercentagePopup

#End Region

    ''' <summary>
    ''' These avoided amounts are public, so code outside the control can overwrite them directly.
    ''' </summary>
    Public _AvoidedCombustion As Decimal
    Public _AvoidedRecycled As Decimal
    Public _AvoidedExports As Decimal
    Public _AvoidedOtherDirect As Decimal
    Public _AvoidedOtherIndirect As Decimal

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit dispose with a container present; the base call
        ' still runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
