// Stands in for DevExpress DashboardWin.Bars: the dashboard designer's ribbon items, pages, categories and backstage
// entries as plain subclasses of the bars stand-in; the file commands act on the designer.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraBars.Ribbon;

namespace DevExpress.DashboardWin.Bars
{
    public partial class ChartSeriesTypeGalleryItem : GalleryItem { public string SeriesTypeCaption { get; set; } }

    public partial class DashboardBackstageNewButton : BackstageViewButtonItem
    {
        public DashboardDesigner DashboardDesigner { get; set; }
        internal override void OnClick() { base.OnClick(); if (DashboardDesigner != null) DashboardDesigner.NewDashboard(); }
    }
    public partial class DashboardBackstageOpenButton : BackstageViewButtonItem
    {
        public DashboardDesigner DashboardDesigner { get; set; }
        internal override void OnClick() { base.OnClick(); if (DashboardDesigner != null) DashboardDesigner.OpenDashboard(); }
    }
    public partial class DashboardBackstageSaveButton : BackstageViewButtonItem
    {
        public DashboardDesigner DashboardDesigner { get; set; }
        internal override void OnClick() { base.OnClick(); if (DashboardDesigner != null) DashboardDesigner.SaveDashboard(); }
    }
    public partial class DashboardBackstageSaveAsButton : BackstageViewButtonItem
    {
        public DashboardDesigner DashboardDesigner { get; set; }
        internal override void OnClick() { base.OnClick(); if (DashboardDesigner != null) DashboardDesigner.SaveDashboardAs(); }
    }
    public partial class DashboardBackstageRecentTab : BackstageViewTabItem { public RecentDashboardsControl RecentDashboardsControl { get; set; } }
    public partial class RecentDashboardsControl : Panel { public DashboardDesigner DashboardDesigner { get; set; } }

    public partial class DashboardBackstageViewControl : BackstageViewControl
    {
        public object Controller { get; set; }
        /// <summary>
        /// RecentDashboardsControl is an empty Panel here, so this tab lists nothing, whereas the
        /// real backstage tab lists recently opened dashboards.
        /// </summary>
        public DashboardBackstageRecentTab DashboardRecentTab { get; set; }
        public RibbonControl Ribbon { get; set; }
    }

    // Joins the ribbon's file commands to the designer.
    public partial class DashboardBarController : Component, ISupportInitialize
    {
        public List<BarItem> BarItems { get; } = new List<BarItem>();
        public DashboardDesigner Control { get; set; }
        public void BeginInit() { }
        public void EndInit() { foreach (var i in BarItems) i.ItemClick += Run; }
        /// <summary>
        /// Only the four file items do anything when clicked; undo, redo, insert, filtering and
        /// every other item here raise ItemClick to no effect, whereas the real controller runs the
        /// matching designer command for each.
        /// </summary>
        void Run(object sender, ItemClickEventArgs e)
        {
            if (Control == null) return;
            if (e.Item is FileNewBarItem) Control.NewDashboard();
            else if (e.Item is FileOpenBarItem) Control.OpenDashboard();
            else if (e.Item is FileSaveBarItem) Control.SaveDashboard();
            else if (e.Item is FileSaveAsBarItem) Control.SaveDashboardAs();
        }
    }

    public partial class CardsToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class ChartLayoutAndStyleRibbonPage : RibbonPage { public ChartLayoutAndStyleRibbonPage() { Text = "Chart Layout And Style"; } }
    public partial class ChartLayoutPageGroup : RibbonPageGroup { public ChartLayoutPageGroup() { Text = "Chart Layout"; } }
    public partial class ChartRotateBarItem : BarButtonItem { public ChartRotateBarItem() { Caption = "Chart Rotate"; } }
    public partial class ChartShowLegendBarItem : BarButtonItem { public ChartShowLegendBarItem() { Caption = "Chart Show Legend"; } }
    public partial class ChartStylePageGroup : RibbonPageGroup { public ChartStylePageGroup() { Text = "Chart Style"; } }
    public partial class ChartToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class ChartYAxisSettingsBarItem : BarButtonItem { public ChartYAxisSettingsBarItem() { Caption = "Chart YAxis Settings"; } }
    public partial class ClearFilterBarItem : BarButtonItem { public ClearFilterBarItem() { Caption = "Clear Filter"; } }
    public partial class ContentArrangeInColumnsBarItem : BarButtonItem { public ContentArrangeInColumnsBarItem() { Caption = "Content Arrange In Columns"; } }
    public partial class ContentArrangeInRowsBarItem : BarButtonItem { public ContentArrangeInRowsBarItem() { Caption = "Content Arrange In Rows"; } }
    public partial class ContentArrangementCountBarItem : BarEditItem { public ContentArrangementCountBarItem() { Caption = "Content Arrangement Count"; } }
    public partial class ContentArrangementRibbonPageGroup : RibbonPageGroup { public ContentArrangementRibbonPageGroup() { Text = "Content Arrangement"; } }
    public partial class ContentAutoArrangeBarItem : BarButtonItem { public ContentAutoArrangeBarItem() { Caption = "Content Auto Arrange"; } }
    public partial class CrossDataSourceFilteringBarItem : BarButtonItem { public CrossDataSourceFilteringBarItem() { Caption = "Cross Data Source Filtering"; } }
    public partial class DashboardRibbonPage : RibbonPage { public DashboardRibbonPage() { Text = "Dashboard"; } }
    public partial class DashboardSkinsBarItem : RibbonGalleryBarItem { public DashboardSkinsBarItem() { Caption = "Dashboard Skins"; } }
    public partial class DataRibbonPage : RibbonPage { public DataRibbonPage() { Text = "Data"; } }
    public partial class DataSourceRibbonPageGroup : RibbonPageGroup { public DataSourceRibbonPageGroup() { Text = "Data Source"; } }
    public partial class DeleteDataSourceBarItem : BarButtonItem { public DeleteDataSourceBarItem() { Caption = "Delete Data Source"; } }
    public partial class DeleteItemBarItem : BarButtonItem { public DeleteItemBarItem() { Caption = "Delete Item"; } }
    public partial class DrillDownBarItem : BarButtonItem { public DrillDownBarItem() { Caption = "Drill Down"; } }
    public partial class DrillDownOnChartArgumentsBarItem : BarButtonItem { public DrillDownOnChartArgumentsBarItem() { Caption = "Drill Down On Chart Arguments"; } }
    public partial class DrillDownOnChartSeriesBarItem : BarButtonItem { public DrillDownOnChartSeriesBarItem() { Caption = "Drill Down On Chart Series"; } }
    public partial class DrillDownOnPieArgumentsBarItem : BarButtonItem { public DrillDownOnPieArgumentsBarItem() { Caption = "Drill Down On Pie Arguments"; } }
    public partial class DrillDownOnPieSeriesBarItem : BarButtonItem { public DrillDownOnPieSeriesBarItem() { Caption = "Drill Down On Pie Series"; } }
    public partial class DrillDownRibbonPageGroup : RibbonPageGroup { public DrillDownRibbonPageGroup() { Text = "Drill Down"; } }
    public partial class DuplicateItemBarItem : BarButtonItem { public DuplicateItemBarItem() { Caption = "Duplicate Item"; } }
    public partial class EditDataSourceBarItem : BarButtonItem { public EditDataSourceBarItem() { Caption = "Edit Data Source"; } }
    public partial class EditFilterBarItem : BarButtonItem { public EditFilterBarItem() { Caption = "Edit Filter"; } }
    public partial class FileNewBarItem : BarButtonItem { public FileNewBarItem() { Caption = "File New"; } }
    public partial class FileOpenBarItem : BarButtonItem { public FileOpenBarItem() { Caption = "File Open"; } }
    public partial class FileRibbonPageGroup : RibbonPageGroup { public FileRibbonPageGroup() { Text = "File"; } }
    public partial class FileSaveAsBarItem : BarButtonItem { public FileSaveAsBarItem() { Caption = "File Save As"; } }
    public partial class FileSaveBarItem : BarButtonItem { public FileSaveBarItem() { Caption = "File Save"; } }
    public partial class FilterByChartArgumentsBarItem : BarButtonItem { public FilterByChartArgumentsBarItem() { Caption = "Filter By Chart Arguments"; } }
    public partial class FilterByChartSeriesBarItem : BarButtonItem { public FilterByChartSeriesBarItem() { Caption = "Filter By Chart Series"; } }
    public partial class FilterByPieArgumentsBarItem : BarButtonItem { public FilterByPieArgumentsBarItem() { Caption = "Filter By Pie Arguments"; } }
    public partial class FilterByPieSeriesBarItem : BarButtonItem { public FilterByPieSeriesBarItem() { Caption = "Filter By Pie Series"; } }
    public partial class FilteringRibbonPageGroup : RibbonPageGroup { public FilteringRibbonPageGroup() { Text = "Filtering"; } }
    public partial class FormatRibbonPageGroup : RibbonPageGroup { public FormatRibbonPageGroup() { Text = "Format"; } }
    public partial class GalleryChartSeriesTypeItem : RibbonGalleryBarItem { public GalleryChartSeriesTypeItem() { Caption = "Gallery Chart Series Type"; } }
    public partial class GaugeStyleFullCircularBarItem : BarButtonItem { public GaugeStyleFullCircularBarItem() { Caption = "Gauge Style Full Circular"; } }
    public partial class GaugeStyleHalfCircularBarItem : BarButtonItem { public GaugeStyleHalfCircularBarItem() { Caption = "Gauge Style Half Circular"; } }
    public partial class GaugeStyleLeftQuarterCircularBarItem : BarButtonItem { public GaugeStyleLeftQuarterCircularBarItem() { Caption = "Gauge Style Left Quarter Circular"; } }
    public partial class GaugeStyleLinearHorizontalBarItem : BarButtonItem { public GaugeStyleLinearHorizontalBarItem() { Caption = "Gauge Style Linear Horizontal"; } }
    public partial class GaugeStyleLinearVerticalBarItem : BarButtonItem { public GaugeStyleLinearVerticalBarItem() { Caption = "Gauge Style Linear Vertical"; } }
    public partial class GaugeStyleRibbonPageGroup : RibbonPageGroup { public GaugeStyleRibbonPageGroup() { Text = "Gauge Style"; } }
    public partial class GaugeStyleRightQuarterCircularBarItem : BarButtonItem { public GaugeStyleRightQuarterCircularBarItem() { Caption = "Gauge Style Right Quarter Circular"; } }
    public partial class GaugeStyleThreeForthCircularBarItem : BarButtonItem { public GaugeStyleThreeForthCircularBarItem() { Caption = "Gauge Style Three Forth Circular"; } }
    public partial class GaugesToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class GridBandedRowsBarItem : BarButtonItem { public GridBandedRowsBarItem() { Caption = "Grid Banded Rows"; } }
    public partial class GridCellsRibbonPageGroup : RibbonPageGroup { public GridCellsRibbonPageGroup() { Text = "Grid Cells"; } }
    public partial class GridColumnHeadersBarItem : BarButtonItem { public GridColumnHeadersBarItem() { Caption = "Grid Column Headers"; } }
    public partial class GridHorizontalLinesBarItem : BarButtonItem { public GridHorizontalLinesBarItem() { Caption = "Grid Horizontal Lines"; } }
    public partial class GridMergeCellsBarItem : BarButtonItem { public GridMergeCellsBarItem() { Caption = "Grid Merge Cells"; } }
    public partial class GridToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class GridVerticalLinesBarItem : BarButtonItem { public GridVerticalLinesBarItem() { Caption = "Grid Vertical Lines"; } }
    public partial class HistoryRibbonPageGroup : RibbonPageGroup { public HistoryRibbonPageGroup() { Text = "History"; } }
    public partial class IgnoreMasterFiltersBarItem : BarButtonItem { public IgnoreMasterFiltersBarItem() { Caption = "Ignore Master Filters"; } }
    public partial class ImageAlignmentBottomCenterBarItem : BarButtonItem { public ImageAlignmentBottomCenterBarItem() { Caption = "Image Alignment Bottom Center"; } }
    public partial class ImageAlignmentBottomLeftBarItem : BarButtonItem { public ImageAlignmentBottomLeftBarItem() { Caption = "Image Alignment Bottom Left"; } }
    public partial class ImageAlignmentBottomRightBarItem : BarButtonItem { public ImageAlignmentBottomRightBarItem() { Caption = "Image Alignment Bottom Right"; } }
    public partial class ImageAlignmentCenterCenterBarItem : BarButtonItem { public ImageAlignmentCenterCenterBarItem() { Caption = "Image Alignment Center Center"; } }
    public partial class ImageAlignmentCenterLeftBarItem : BarButtonItem { public ImageAlignmentCenterLeftBarItem() { Caption = "Image Alignment Center Left"; } }
    public partial class ImageAlignmentCenterRightBarItem : BarButtonItem { public ImageAlignmentCenterRightBarItem() { Caption = "Image Alignment Center Right"; } }
    public partial class ImageAlignmentRibbonPageGroup : RibbonPageGroup { public ImageAlignmentRibbonPageGroup() { Text = "Image Alignment"; } }
    public partial class ImageAlignmentTopCenterBarItem : BarButtonItem { public ImageAlignmentTopCenterBarItem() { Caption = "Image Alignment Top Center"; } }
    public partial class ImageAlignmentTopLeftBarItem : BarButtonItem { public ImageAlignmentTopLeftBarItem() { Caption = "Image Alignment Top Left"; } }
    public partial class ImageAlignmentTopRightBarItem : BarButtonItem { public ImageAlignmentTopRightBarItem() { Caption = "Image Alignment Top Right"; } }
    public partial class ImageImportBarItem : BarButtonItem { public ImageImportBarItem() { Caption = "Image Import"; } }
    public partial class ImageLoadBarItem : BarButtonItem { public ImageLoadBarItem() { Caption = "Image Load"; } }
    public partial class ImageOpenRibbonPageGroup : RibbonPageGroup { public ImageOpenRibbonPageGroup() { Text = "Image Open"; } }
    public partial class ImageOptionsRibbonPage : RibbonPage { public ImageOptionsRibbonPage() { Text = "Image Options"; } }
    public partial class ImageSizeModeClipBarItem : BarButtonItem { public ImageSizeModeClipBarItem() { Caption = "Image Size Mode Clip"; } }
    public partial class ImageSizeModeRibbonPageGroup : RibbonPageGroup { public ImageSizeModeRibbonPageGroup() { Text = "Image Size Mode"; } }
    public partial class ImageSizeModeSqueezeBarItem : BarButtonItem { public ImageSizeModeSqueezeBarItem() { Caption = "Image Size Mode Squeeze"; } }
    public partial class ImageSizeModeStretchBarItem : BarButtonItem { public ImageSizeModeStretchBarItem() { Caption = "Image Size Mode Stretch"; } }
    public partial class ImageSizeModeZoomBarItem : BarButtonItem { public ImageSizeModeZoomBarItem() { Caption = "Image Size Mode Zoom"; } }
    public partial class ImageToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class InsertCardsBarItem : BarButtonItem { public InsertCardsBarItem() { Caption = "Insert Cards"; } }
    public partial class InsertChartBarItem : BarButtonItem { public InsertChartBarItem() { Caption = "Insert Chart"; } }
    public partial class InsertGaugesBarItem : BarButtonItem { public InsertGaugesBarItem() { Caption = "Insert Gauges"; } }
    public partial class InsertGridBarItem : BarButtonItem { public InsertGridBarItem() { Caption = "Insert Grid"; } }
    public partial class InsertImageBarItem : BarButtonItem { public InsertImageBarItem() { Caption = "Insert Image"; } }
    public partial class InsertPiesBarItem : BarButtonItem { public InsertPiesBarItem() { Caption = "Insert Pies"; } }
    public partial class InsertPivotBarItem : BarButtonItem { public InsertPivotBarItem() { Caption = "Insert Pivot"; } }
    public partial class InsertRangeFilterBarItem : BarButtonItem { public InsertRangeFilterBarItem() { Caption = "Insert Range Filter"; } }
    public partial class InsertRibbonPageGroup : RibbonPageGroup { public InsertRibbonPageGroup() { Text = "Insert"; } }
    public partial class InsertTextBoxBarItem : BarButtonItem { public InsertTextBoxBarItem() { Caption = "Insert Text Box"; } }
    public partial class ItemsRibbonPageGroup : RibbonPageGroup { public ItemsRibbonPageGroup() { Text = "Items"; } }
    public partial class LayoutAndStyleRibbonPage : RibbonPage { public LayoutAndStyleRibbonPage() { Text = "Layout And Style"; } }
    public partial class MasterFilterBarItem : BarButtonItem { public MasterFilterBarItem() { Caption = "Master Filter"; } }
    public partial class MasterFilterRibbonPageGroup : RibbonPageGroup { public MasterFilterRibbonPageGroup() { Text = "Master Filter"; } }
    public partial class NewDataSourceBarItem : BarButtonItem { public NewDataSourceBarItem() { Caption = "New Data Source"; } }
    public partial class PieLabelsDataLabelArgumentBarItem : BarButtonItem { public PieLabelsDataLabelArgumentBarItem() { Caption = "Pie Labels Data Label Argument"; } }
    public partial class PieLabelsDataLabelsArgumentAndPercentBarItem : BarButtonItem { public PieLabelsDataLabelsArgumentAndPercentBarItem() { Caption = "Pie Labels Data Labels Argument And Percent"; } }
    public partial class PieLabelsDataLabelsArgumentAndValueBarItem : BarButtonItem { public PieLabelsDataLabelsArgumentAndValueBarItem() { Caption = "Pie Labels Data Labels Argument And Value"; } }
    public partial class PieLabelsDataLabelsArgumentValueAndPercentBarItem : BarButtonItem { public PieLabelsDataLabelsArgumentValueAndPercentBarItem() { Caption = "Pie Labels Data Labels Argument Value And Percent"; } }
    public partial class PieLabelsDataLabelsBarItem : BarSubItem { public PieLabelsDataLabelsBarItem() { Caption = "Pie Labels Data Labels"; } }
    public partial class PieLabelsDataLabelsNoneBarItem : BarButtonItem { public PieLabelsDataLabelsNoneBarItem() { Caption = "Pie Labels Data Labels None"; } }
    public partial class PieLabelsDataLabelsPercentBarItem : BarButtonItem { public PieLabelsDataLabelsPercentBarItem() { Caption = "Pie Labels Data Labels Percent"; } }
    public partial class PieLabelsDataLabelsValueAndPercentBarItem : BarButtonItem { public PieLabelsDataLabelsValueAndPercentBarItem() { Caption = "Pie Labels Data Labels Value And Percent"; } }
    public partial class PieLabelsDataLabelsValueBarItem : BarButtonItem { public PieLabelsDataLabelsValueBarItem() { Caption = "Pie Labels Data Labels Value"; } }
    public partial class PieLabelsRibbonPageGroup : RibbonPageGroup { public PieLabelsRibbonPageGroup() { Text = "Pie Labels"; } }
    public partial class PieLabelsTooltipsArgumentAndPercentBarItem : BarButtonItem { public PieLabelsTooltipsArgumentAndPercentBarItem() { Caption = "Pie Labels Tooltips Argument And Percent"; } }
    public partial class PieLabelsTooltipsArgumentAndValueBarItem : BarButtonItem { public PieLabelsTooltipsArgumentAndValueBarItem() { Caption = "Pie Labels Tooltips Argument And Value"; } }
    public partial class PieLabelsTooltipsArgumentBarItem : BarButtonItem { public PieLabelsTooltipsArgumentBarItem() { Caption = "Pie Labels Tooltips Argument"; } }
    public partial class PieLabelsTooltipsArgumentValueAndPercentBarItem : BarButtonItem { public PieLabelsTooltipsArgumentValueAndPercentBarItem() { Caption = "Pie Labels Tooltips Argument Value And Percent"; } }
    public partial class PieLabelsTooltipsNoneBarItem : BarButtonItem { public PieLabelsTooltipsNoneBarItem() { Caption = "Pie Labels Tooltips None"; } }
    public partial class PieLabelsTooltipsPercentBarItem : BarButtonItem { public PieLabelsTooltipsPercentBarItem() { Caption = "Pie Labels Tooltips Percent"; } }
    public partial class PieLabelsTooltipsValueAndPercentBarItem : BarButtonItem { public PieLabelsTooltipsValueAndPercentBarItem() { Caption = "Pie Labels Tooltips Value And Percent"; } }
    public partial class PieLabelsTooltipsValueBarItem : BarButtonItem { public PieLabelsTooltipsValueBarItem() { Caption = "Pie Labels Tooltips Value"; } }
    public partial class PieStyleDonutBarItem : BarButtonItem { public PieStyleDonutBarItem() { Caption = "Pie Style Donut"; } }
    public partial class PieStylePieBarItem : BarButtonItem { public PieStylePieBarItem() { Caption = "Pie Style Pie"; } }
    public partial class PieStyleRibbonPageGroup : RibbonPageGroup { public PieStyleRibbonPageGroup() { Text = "Pie Style"; } }
    public partial class PieTooltipsBarItem : BarSubItem { public PieTooltipsBarItem() { Caption = "Pie Tooltips"; } }
    public partial class PiesToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class PivotToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class QuickAccessHistoryRibbonPageGroup : RibbonPageGroup { public QuickAccessHistoryRibbonPageGroup() { Text = "Quick Access History"; } }
    public partial class QuickAccessRedoBarItem : BarButtonItem { public QuickAccessRedoBarItem() { Caption = "Quick Access Redo"; } }
    public partial class QuickAccessUndoBarItem : BarButtonItem { public QuickAccessUndoBarItem() { Caption = "Quick Access Undo"; } }
    public partial class RangeFilterAreaSeriesTypeBarItem : BarButtonItem { public RangeFilterAreaSeriesTypeBarItem() { Caption = "Range Filter Area Series Type"; } }
    public partial class RangeFilterFullStackedAreaSeriesTypeBarItem : BarButtonItem { public RangeFilterFullStackedAreaSeriesTypeBarItem() { Caption = "Range Filter Full Stacked Area Series Type"; } }
    public partial class RangeFilterFullStackedLineSeriesTypeBarItem : BarButtonItem { public RangeFilterFullStackedLineSeriesTypeBarItem() { Caption = "Range Filter Full Stacked Line Series Type"; } }
    public partial class RangeFilterLineSeriesTypeBarItem : BarButtonItem { public RangeFilterLineSeriesTypeBarItem() { Caption = "Range Filter Line Series Type"; } }
    public partial class RangeFilterSeriesTypeRibbonPageGroup : RibbonPageGroup { public RangeFilterSeriesTypeRibbonPageGroup() { Text = "Range Filter Series Type"; } }
    public partial class RangeFilterStackedAreaSeriesTypeBarItem : BarButtonItem { public RangeFilterStackedAreaSeriesTypeBarItem() { Caption = "Range Filter Stacked Area Series Type"; } }
    public partial class RangeFilterStackedLineSeriesTypeBarItem : BarButtonItem { public RangeFilterStackedLineSeriesTypeBarItem() { Caption = "Range Filter Stacked Line Series Type"; } }
    public partial class RangeFilterStyleRibbonPage : RibbonPage { public RangeFilterStyleRibbonPage() { Text = "Range Filter Style"; } }
    public partial class RangeFilterToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class RedoBarItem : BarButtonItem { public RedoBarItem() { Caption = "Redo"; } }
    public partial class SetCurrencyCultureBarItem : BarButtonItem { public SetCurrencyCultureBarItem() { Caption = "Set Currency Culture"; } }
    public partial class SkinsRibbonPageGroup : RibbonPageGroup { public SkinsRibbonPageGroup() { Text = "Skins"; } }
    public partial class TextBoxEditTextBarItem : BarButtonItem { public TextBoxEditTextBarItem() { Caption = "Text Box Edit Text"; } }
    public partial class TextBoxFormatRibbonPage : RibbonPage { public TextBoxFormatRibbonPage() { Text = "Text Box Format"; } }
    public partial class TextBoxSettingsRibbonPageGroup : RibbonPageGroup { public TextBoxSettingsRibbonPageGroup() { Text = "Text Box Settings"; } }
    public partial class TextBoxToolsRibbonPageCategory : RibbonPageCategory { public DashboardDesigner Control { get; set; } }
    public partial class UndoBarItem : BarButtonItem { public UndoBarItem() { Caption = "Undo"; } }
}
