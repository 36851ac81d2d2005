Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CarbonModeling.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AppendixA() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AppendixA", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property Aspose_Pdf() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Aspose_Pdf", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property Aspose_Words() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Aspose_Words", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Avoided.
        '''</summary>
        Friend ReadOnly Property Avoided() As String
            Get
                Return ResourceManager.GetString("Avoided", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AvoidedAdditional() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AvoidedAdditional", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AvoidedCombustion() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AvoidedCombustion", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AvoidedExports() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AvoidedExports", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AvoidedLandfills() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AvoidedLandfills", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AvoidedRecycling() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AvoidedRecycling", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property AvoidedRecycling2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AvoidedRecycling2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Benchmarking is intended as a comparison between actual project emissions and a theoretical project emissions using the latest carbon/energy efficient technologies by comparing a modeled process that incorporates an industry standard (i.e., BAT or BACT) of up-to-date technology in either an ideal case or as prioritized against competing factors (e.g., energy efficiency vs. carbon intensity vs. capacity). While emissions output of an actual project are not supported by benchmarking, benchmarking can aid in identifying or substantiat [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property benchmarking() As String
            Get
                Return ResourceManager.GetString("benchmarking", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property CarbonInProduct() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("CarbonInProduct", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Carbon Storage.
        '''</summary>
        Friend ReadOnly Property CarbonInProducts() As String
            Get
                Return ResourceManager.GetString("CarbonInProducts", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property CarbonInProductSummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("CarbonInProductSummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property CoverPage() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("CoverPage", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Data Transportation Lookup.
        '''</summary>
        Friend ReadOnly Property DataTransportationLookup() As String
            Get
                Return ResourceManager.GetString("DataTransportationLookup", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Electricity.
        '''</summary>
        Friend ReadOnly Property Electricity() As String
            Get
                Return ResourceManager.GetString("Electricity", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ElectricityDetail() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ElectricityDetail", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ElectricitySummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ElectricitySummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to End of Life.
        '''</summary>
        Friend ReadOnly Property EndofLife() As String
            Get
                Return ResourceManager.GetString("EndofLife", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to End of Life.
        '''</summary>
        Friend ReadOnly Property EndOfLifeGate() As String
            Get
                Return ResourceManager.GetString("EndOfLifeGate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property EndOfLifeProducts() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EndOfLifeProducts", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property EndOfLifeSummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EndOfLifeSummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property EndOfLifeWastes() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EndOfLifeWastes", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Footprint() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Footprint", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FPSCSplash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FPSCSplash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property FPSCWelcome() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FPSCWelcome", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gray_line() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gray_line", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property gray_line_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gray_line_v", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to GWP information was obtained from the Intergovernmental Panel on Climate Change (IPCC) Fourth Assessment Report. To view the entire report, go to http://www.ipcc.ch/publications_and_data/publications_ipcc_fourth_assessment_report_synthesis_report.htm and click the Download button.
        '''</summary>
        Friend ReadOnly Property GwpInfo() As String
            Get
                Return ResourceManager.GetString("GwpInfo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ImportExport() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ImportExport", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Land Based Carbon.
        '''</summary>
        Friend ReadOnly Property LandBasedCarbon() As String
            Get
                Return ResourceManager.GetString("LandBasedCarbon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property LBCCalcs() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("LBCCalcs", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property LBCProject() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("LBCProject", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property LBCSummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("LBCSummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Manufacturing.
        '''</summary>
        Friend ReadOnly Property Manufacturing() As String
            Get
                Return ResourceManager.GetString("Manufacturing", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ManufacturingDetail() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ManufacturingDetail", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ManufacturingSummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ManufacturingSummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ModelOutput() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ModelOutput", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Narrow.
        '''</summary>
        Friend ReadOnly Property Narrow() As String
            Get
                Return ResourceManager.GetString("Narrow", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Other.
        '''</summary>
        Friend ReadOnly Property Other() As String
            Get
                Return ResourceManager.GetString("Other", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property OtherDetail() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("OtherDetail", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property OtherSummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("OtherSummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property OtherUserEnteredDetail() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("OtherUserEnteredDetail", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property panel_white_medium() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("panel_white_medium", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property panel_white_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("panel_white_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Product Use.
        '''</summary>
        Friend ReadOnly Property ProductUse() As String
            Get
                Return ResourceManager.GetString("ProductUse", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Product Use.
        '''</summary>
        Friend ReadOnly Property ProductUseGate() As String
            Get
                Return ResourceManager.GetString("ProductUseGate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ProductUseGrave() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ProductUseGrave", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property ProductUseTemplate() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ProductUseTemplate", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Model Results Summary.
        '''</summary>
        Friend ReadOnly Property ResultsSummary() As String
            Get
                Return ResourceManager.GetString("ResultsSummary", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property splash_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splash_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property SteamDetail() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("SteamDetail", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property Summary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Summary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property SummaryDetail() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("SummaryDetail", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property SummaryDetailScope() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("SummaryDetailScope", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property SummaryEnd() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("SummaryEnd", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property SummaryGate() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("SummaryGate", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property tab_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_bg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Transportation.
        '''</summary>
        Friend ReadOnly Property Transportation() As String
            Get
                Return ResourceManager.GetString("Transportation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property TransportationDetail() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TransportationDetail", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property TransportationSummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TransportationSummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ui_header() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ui_header", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ui_header_folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ui_header_folder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ui_header_menu_title() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ui_header_menu_title", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ui_header_tile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ui_header_tile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Uncertainty.
        '''</summary>
        Friend ReadOnly Property Uncertainty() As String
            Get
                Return ResourceManager.GetString("Uncertainty", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property Uncertainty1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Uncertainty1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wait() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wait", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to sWELCOME....
        '''</summary>
        Friend ReadOnly Property Welcome() As String
            Get
                Return ResourceManager.GetString("Welcome", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property WoodProdNew() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WoodProdNew", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property WoodProdSummary() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WoodProdSummary", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Wood Production.
        '''</summary>
        Friend ReadOnly Property WoodProduction() As String
            Get
                Return ResourceManager.GetString("WoodProduction", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend ReadOnly Property WoodProduction1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WoodProduction1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Module
End Namespace
