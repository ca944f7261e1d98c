' Declares the designer-managed fields of a form derived from RALVELIN.Tools.Form that carries a
' DevExpress dashboard designer ribbon. The fields cover command bar items for map dashboard items
' and color schemes, and rich-text command items for editing text box items. They also cover the
' ribbon pages, page groups and contextual categories that lay those commands out, plus the
' controllers and popup menu that connect them to what they act on. Every control field is Friend
' WithEvents, so handlers can bind to it with Handles clauses and follow the field when it is
' reassigned. Three private fields after the designer region hold a SQL_Conn value, a dialog
' outcome and a dashboard name.
Imports RALVELIN.Public.Poblic
Imports DevExpress.DashboardCommon
Imports DevExpress.DataAccess
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DataAccess.ObjectBinding
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.DashboardWin
Imports DevExpress.XtraBars.Docking
Imports System.ComponentModel
Imports DevExpress.XtraBars.Ribbon
Imports RALVELIN.Tools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_D_Designer
    Inherits RALVELIN.Tools.Form

    'Requise par le Concepteur Windows Form
    Private _components As System.ComponentModel.IContainer
#Region "Désigner"
    ''' <summary>
    ''' A DevExpress bar-and-docking controller supplies shared look-and-feel and paint settings to
    ''' the bars, ribbons and dock panels that reference it. Changing its settings restyles all of
    ''' them at once, and it can override appearance set on a single control. Because it is
    ''' WithEvents, assigning a new instance moves any Handles-bound handlers to that instance.
    ''' </summary>
    Friend WithEvents DashboardBarAndDockingController1 As DevExpress.DashboardWin.Native.DashboardBarAndDockingController
    ''' <summary>
    ''' The map commands from here through MapFullExtentBarItem1 act on the map dashboard item
    ''' selected in the designer. They load or import shapes, switch to one of the built-in maps
    ''' (default shapefile, world countries, continents, USA, Canada), lock navigation and restore
    ''' the full extent of the map.
    ''' </summary>
    Friend WithEvents MapLoadBarItem1 As DevExpress.DashboardWin.Bars.MapLoadBarItem
    Friend WithEvents MapImportBarItem1 As DevExpress.DashboardWin.Bars.MapImportBarItem
    Friend WithEvents MapDefaultShapefileBarItem1 As DevExpress.DashboardWin.Bars.MapDefaultShapefileBarItem
    Friend WithEvents MapWorldCountriesBarItem1 As DevExpress.DashboardWin.Bars.MapWorldCountriesBarItem
    Friend WithEvents MapEuropeBarItem1 As DevExpress.DashboardWin.Bars.MapEuropeBarItem
    Friend WithEvents MapAsiaBarItem1 As DevExpress.DashboardWin.Bars.MapAsiaBarItem
    Friend WithEvents MapNorthAmericaBarItem1 As DevExpress.DashboardWin.Bars.MapNorthAmericaBarItem
    Friend WithEvents MapSouthAmericaBarItem1 As DevExpress.DashboardWin.Bars.MapSouthAmericaBarItem
    Friend WithEvents MapAfricaBarItem1 As DevExpress.DashboardWin.Bars.MapAfricaBarItem
    Friend WithEvents MapUSABarItem1 As DevExpress.DashboardWin.Bars.MapUSABarItem
    Friend WithEvents MapCanadaBarItem1 As DevExpress.DashboardWin.Bars.MapCanadaBarItem
    Friend WithEvents MapLockNavigationBarItem1 As DevExpress.DashboardWin.Bars.MapLockNavigationBarItem
    Friend WithEvents MapFullExtentBarItem1 As DevExpress.DashboardWin.Bars.MapFullExtentBarItem
    ''' <summary>
    ''' These items choose which shape attribute supplies the text drawn on shapes and the text
    ''' shown as a shape's title. The choropleth variant is specific to choropleth maps.
    ''' </summary>
    Friend WithEvents ChoroplethMapShapeLabelsAttributeBarItem1 As DevExpress.DashboardWin.Bars.ChoroplethMapShapeLabelsAttributeBarItem
    Friend WithEvents MapShapeTitleAttributeBarItem1 As DevExpress.DashboardWin.Bars.MapShapeTitleAttributeBarItem
    ''' <summary>
    ''' MapShowLegendBarItem1 is a check item that turns the color legend on or off. The gallery
    ''' next to it picks the legend's position.
    ''' </summary>
    Friend WithEvents MapShowLegendBarItem1 As DevExpress.DashboardWin.Bars.MapShowLegendBarItem
    Friend WithEvents GalleryMapLegendPositionItem1 As DevExpress.DashboardWin.Bars.GalleryMapLegendPositionItem
    ''' <summary>
    ''' ChangeWeightedLegendTypeBarItem1 is a drop-down parent whose choices are the None, Linear
    ''' and Nested items below it. The weighted legend explains marker sizes on maps whose markers
    ''' are scaled by a value, and its position comes from its own gallery, independent of the color
    ''' legend's.
    ''' </summary>
    Friend WithEvents ChangeWeightedLegendTypeBarItem1 As DevExpress.DashboardWin.Bars.ChangeWeightedLegendTypeBarItem
    Friend WithEvents WeightedLegendNoneBarItem1 As DevExpress.DashboardWin.Bars.WeightedLegendNoneBarItem
    Friend WithEvents WeightedLegendLinearBarItem1 As DevExpress.DashboardWin.Bars.WeightedLegendLinearBarItem
    Friend WithEvents WeightedLegendNestedBarItem1 As DevExpress.DashboardWin.Bars.WeightedLegendNestedBarItem
    Friend WithEvents GalleryWeightedLegendPositionItem1 As DevExpress.DashboardWin.Bars.GalleryWeightedLegendPositionItem
    ''' <summary>
    ''' A check item that decides whether pie sizes on a pie map follow a value. When it is off, the
    ''' weighted legend has no sizes to describe.
    ''' </summary>
    Friend WithEvents PieMapIsWeightedBarItem1 As DevExpress.DashboardWin.Bars.PieMapIsWeightedBarItem
    ''' <summary>
    ''' Global and local colors are alternative coloring schemes for the selected item. Global
    ''' shares one value-to-color mapping across the dashboard, so equal values get equal colors in
    ''' every item, while local keeps a mapping for each item. EditActualColorsBarItem1 opens the
    ''' mapping that is in effect.
    ''' </summary>
    Friend WithEvents UseGlobalColorsBarItem1 As DevExpress.DashboardWin.Bars.UseGlobalColorsBarItem
    Friend WithEvents UseLocalColorsBarItem1 As DevExpress.DashboardWin.Bars.UseLocalColorsBarItem
    Friend WithEvents EditActualColorsBarItem1 As DevExpress.DashboardWin.Bars.EditActualColorsBarItem
    ''' <summary>
    ''' From here through FloatingObjectSendBehindTextItem1 the fields are XtraRichEdit command
    ''' items. Each runs one rich-edit command against the editor bound through
    ''' TextBoxEditorBarController1 and takes its enabled and checked state from that command, so
    ''' their state depends on which editor the controller is bound to.
    ''' </summary>
    Friend WithEvents UndoItem1 As DevExpress.XtraRichEdit.UI.UndoItem
    Friend WithEvents RedoItem1 As DevExpress.XtraRichEdit.UI.RedoItem
    Friend WithEvents FileOpenItem1 As DevExpress.XtraRichEdit.UI.FileOpenItem
    Friend WithEvents PasteItem1 As DevExpress.XtraRichEdit.UI.PasteItem
    Friend WithEvents CutItem1 As DevExpress.XtraRichEdit.UI.CutItem
    Friend WithEvents CopyItem1 As DevExpress.XtraRichEdit.UI.CopyItem
    Friend WithEvents PasteSpecialItem1 As DevExpress.XtraRichEdit.UI.PasteSpecialItem
    ''' <summary>
    ''' BarButtonGroup1 to BarButtonGroup7 can each show a set of related command items as one
    ''' compact row inside a ribbon page group. Moving an item between groups changes only its
    ''' layout, not the command it runs.
    ''' </summary>
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' ChangeFontNameItem and ChangeFontSizeItem are editor items. They show an in-place editor
    ''' described by a repository item, and the two repository fields declared beside them are
    ''' editors of the matching kinds. An editor item without its repository item has nothing to
    ''' display.
    ''' </summary>
    Friend WithEvents ChangeFontNameItem1 As DevExpress.XtraRichEdit.UI.ChangeFontNameItem
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents ChangeFontSizeItem1 As DevExpress.XtraRichEdit.UI.ChangeFontSizeItem
    Friend WithEvents RepositoryItemRichEditFontSizeEdit1 As DevExpress.XtraRichEdit.Design.RepositoryItemRichEditFontSizeEdit
    ''' <summary>
    ''' The increase and decrease items step the font size of the selection up or down instead of
    ''' setting a typed value.
    ''' </summary>
    Friend WithEvents FontSizeIncreaseItem1 As DevExpress.XtraRichEdit.UI.FontSizeIncreaseItem
    Friend WithEvents FontSizeDecreaseItem1 As DevExpress.XtraRichEdit.UI.FontSizeDecreaseItem
    Friend WithEvents BarButtonGroup2 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' The toggle items are check items: each shows whether the selection already has its format
    ''' and flips it when clicked. Double underline and double strikeout are separate toggles, so
    ''' going from single to double goes through its own item.
    ''' </summary>
    Friend WithEvents ToggleFontBoldItem1 As DevExpress.XtraRichEdit.UI.ToggleFontBoldItem
    Friend WithEvents ToggleFontItalicItem1 As DevExpress.XtraRichEdit.UI.ToggleFontItalicItem
    Friend WithEvents ToggleFontUnderlineItem1 As DevExpress.XtraRichEdit.UI.ToggleFontUnderlineItem
    Friend WithEvents ToggleFontDoubleUnderlineItem1 As DevExpress.XtraRichEdit.UI.ToggleFontDoubleUnderlineItem
    Friend WithEvents ToggleFontStrikeoutItem1 As DevExpress.XtraRichEdit.UI.ToggleFontStrikeoutItem
    Friend WithEvents ToggleFontDoubleStrikeoutItem1 As DevExpress.XtraRichEdit.UI.ToggleFontDoubleStrikeoutItem
    Friend WithEvents ToggleFontSuperscriptItem1 As DevExpress.XtraRichEdit.UI.ToggleFontSuperscriptItem
    Friend WithEvents ToggleFontSubscriptItem1 As DevExpress.XtraRichEdit.UI.ToggleFontSubscriptItem
    Friend WithEvents BarButtonGroup3 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' The font color and highlight color items apply a color to the selected characters; highlight
    ''' colors the background behind the text, not the text itself.
    ''' </summary>
    Friend WithEvents ChangeFontColorItem1 As DevExpress.XtraRichEdit.UI.ChangeFontColorItem
    Friend WithEvents ChangeFontHighlightColorItem1 As DevExpress.XtraRichEdit.UI.ChangeFontHighlightColorItem
    ''' <summary>
    ''' ChangeTextCaseItem1 is a sub-menu whose entries are the upper-case, lower-case,
    ''' capitalize-each-word and toggle-case items that follow it.
    ''' </summary>
    Friend WithEvents ChangeTextCaseItem1 As DevExpress.XtraRichEdit.UI.ChangeTextCaseItem
    Friend WithEvents MakeTextUpperCaseItem1 As DevExpress.XtraRichEdit.UI.MakeTextUpperCaseItem
    Friend WithEvents MakeTextLowerCaseItem1 As DevExpress.XtraRichEdit.UI.MakeTextLowerCaseItem
    Friend WithEvents CapitalizeEachWordCaseItem1 As DevExpress.XtraRichEdit.UI.CapitalizeEachWordCaseItem
    Friend WithEvents ToggleTextCaseItem1 As DevExpress.XtraRichEdit.UI.ToggleTextCaseItem
    ''' <summary>
    ''' Removes the formatting applied to the selected text.
    ''' </summary>
    Friend WithEvents ClearFormattingItem1 As DevExpress.XtraRichEdit.UI.ClearFormattingItem
    Friend WithEvents BarButtonGroup4 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' Bulleted, numbered and multilevel lists are separate toggles; each turns its list style on
    ''' or off for the selected paragraphs.
    ''' </summary>
    Friend WithEvents ToggleBulletedListItem1 As DevExpress.XtraRichEdit.UI.ToggleBulletedListItem
    Friend WithEvents ToggleNumberingListItem1 As DevExpress.XtraRichEdit.UI.ToggleNumberingListItem
    Friend WithEvents ToggleMultiLevelListItem1 As DevExpress.XtraRichEdit.UI.ToggleMultiLevelListItem
    Friend WithEvents BarButtonGroup5 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' The indent items shift the left indent of the selected paragraphs one step in either
    ''' direction.
    ''' </summary>
    Friend WithEvents DecreaseIndentItem1 As DevExpress.XtraRichEdit.UI.DecreaseIndentItem
    Friend WithEvents IncreaseIndentItem1 As DevExpress.XtraRichEdit.UI.IncreaseIndentItem
    ''' <summary>
    ''' Turns the display of spaces, tabs and paragraph marks on or off; this changes only the view,
    ''' not the document content.
    ''' </summary>
    Friend WithEvents ToggleShowWhitespaceItem1 As DevExpress.XtraRichEdit.UI.ToggleShowWhitespaceItem
    Friend WithEvents BarButtonGroup6 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' A paragraph has a single alignment, so these four toggles act as alternatives: checking one
    ''' leaves the other three unchecked for that paragraph.
    ''' </summary>
    Friend WithEvents ToggleParagraphAlignmentLeftItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentLeftItem
    Friend WithEvents ToggleParagraphAlignmentCenterItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentCenterItem
    Friend WithEvents ToggleParagraphAlignmentRightItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentRightItem
    Friend WithEvents ToggleParagraphAlignmentJustifyItem1 As DevExpress.XtraRichEdit.UI.ToggleParagraphAlignmentJustifyItem
    Friend WithEvents BarButtonGroup7 As DevExpress.XtraBars.BarButtonGroup
    ''' <summary>
    ''' ChangeParagraphLineSpacingItem1 is a drop-down holding the spacing choices below it. Single,
    ''' sesquialteral and double set line spacing to 1, 1.5 and 2 times a line. The form item opens
    ''' a dialog for other values, and the add and remove items change the space before or after
    ''' paragraphs.
    ''' </summary>
    Friend WithEvents ChangeParagraphLineSpacingItem1 As DevExpress.XtraRichEdit.UI.ChangeParagraphLineSpacingItem
    Friend WithEvents SetSingleParagraphSpacingItem1 As DevExpress.XtraRichEdit.UI.SetSingleParagraphSpacingItem
    Friend WithEvents SetSesquialteralParagraphSpacingItem1 As DevExpress.XtraRichEdit.UI.SetSesquialteralParagraphSpacingItem
    Friend WithEvents SetDoubleParagraphSpacingItem1 As DevExpress.XtraRichEdit.UI.SetDoubleParagraphSpacingItem
    Friend WithEvents ShowLineSpacingFormItem1 As DevExpress.XtraRichEdit.UI.ShowLineSpacingFormItem
    Friend WithEvents AddSpacingBeforeParagraphItem1 As DevExpress.XtraRichEdit.UI.AddSpacingBeforeParagraphItem
    Friend WithEvents RemoveSpacingBeforeParagraphItem1 As DevExpress.XtraRichEdit.UI.RemoveSpacingBeforeParagraphItem
    Friend WithEvents AddSpacingAfterParagraphItem1 As DevExpress.XtraRichEdit.UI.AddSpacingAfterParagraphItem
    Friend WithEvents RemoveSpacingAfterParagraphItem1 As DevExpress.XtraRichEdit.UI.RemoveSpacingAfterParagraphItem
    ''' <summary>
    ''' Fills the background of the selected paragraphs with a color, unlike the highlight item,
    ''' which colors behind characters only.
    ''' </summary>
    Friend WithEvents ChangeParagraphBackColorItem1 As DevExpress.XtraRichEdit.UI.ChangeParagraphBackColorItem
    ''' <summary>
    ''' A gallery of paragraph and character styles; picking one applies the named style instead of
    ''' separate formatting.
    ''' </summary>
    Friend WithEvents GalleryChangeStyleItem1 As DevExpress.XtraRichEdit.UI.GalleryChangeStyleItem
    ''' <summary>
    ''' Find and replace open their dialogs over the text of the bound editor.
    ''' </summary>
    Friend WithEvents FindItem1 As DevExpress.XtraRichEdit.UI.FindItem
    Friend WithEvents ReplaceItem1 As DevExpress.XtraRichEdit.UI.ReplaceItem
    ''' <summary>
    ''' The insert items add a table, an inline picture, a floating picture, a bookmark, a hyperlink
    ''' or a symbol at the caret. Only the floating picture becomes a floating object that the
    ''' floating picture tools page and its groups can format.
    ''' </summary>
    Friend WithEvents InsertTableItem1 As DevExpress.XtraRichEdit.UI.InsertTableItem
    Friend WithEvents InsertPictureItem1 As DevExpress.XtraRichEdit.UI.InsertPictureItem
    Friend WithEvents InsertFloatingPictureItem1 As DevExpress.XtraRichEdit.UI.InsertFloatingPictureItem
    Friend WithEvents InsertBookmarkItem1 As DevExpress.XtraRichEdit.UI.InsertBookmarkItem
    Friend WithEvents InsertHyperlinkItem1 As DevExpress.XtraRichEdit.UI.InsertHyperlinkItem
    Friend WithEvents InsertSymbolItem1 As DevExpress.XtraRichEdit.UI.InsertSymbolItem
    ''' <summary>
    ''' Sets the background color of the whole page, independent of paragraph shading.
    ''' </summary>
    Friend WithEvents ChangePageColorItem1 As DevExpress.XtraRichEdit.UI.ChangePageColorItem
    ''' <summary>
    ''' These six toggles choose which conditional parts of the applied table style take effect:
    ''' header row, total row, banded rows, first and last column and banded columns. They change
    ''' the look only when the table's style defines those parts.
    ''' </summary>
    Friend WithEvents ToggleFirstRowItem1 As DevExpress.XtraRichEdit.UI.ToggleFirstRowItem
    Friend WithEvents ToggleLastRowItem1 As DevExpress.XtraRichEdit.UI.ToggleLastRowItem
    Friend WithEvents ToggleBandedRowsItem1 As DevExpress.XtraRichEdit.UI.ToggleBandedRowsItem
    Friend WithEvents ToggleFirstColumnItem1 As DevExpress.XtraRichEdit.UI.ToggleFirstColumnItem
    Friend WithEvents ToggleLastColumnItem1 As DevExpress.XtraRichEdit.UI.ToggleLastColumnItem
    Friend WithEvents ToggleBandedColumnsItem1 As DevExpress.XtraRichEdit.UI.ToggleBandedColumnsItem
    ''' <summary>
    ''' Gallery of table styles; the style options toggles above decide which parts of the chosen
    ''' style are used.
    ''' </summary>
    Friend WithEvents GalleryChangeTableStyleItem1 As DevExpress.XtraRichEdit.UI.GalleryChangeTableStyleItem
    ''' <summary>
    ''' The border line style and weight items, with the color item after them, set the pen that the
    ''' border toggles below apply. Choose style, weight and color first, then apply a border.
    ''' RepositoryItemBorderLineStyle1 and RepositoryItemBorderLineWeight1 supply their drop-down
    ''' editors.
    ''' </summary>
    Friend WithEvents ChangeTableBorderLineStyleItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBorderLineStyleItem
    Friend WithEvents RepositoryItemBorderLineStyle1 As DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineStyle
    Friend WithEvents ChangeTableBorderLineWeightItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBorderLineWeightItem
    Friend WithEvents RepositoryItemBorderLineWeight1 As DevExpress.XtraRichEdit.Forms.Design.RepositoryItemBorderLineWeight
    Friend WithEvents ChangeTableBorderColorItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBorderColorItem
    ''' <summary>
    ''' ChangeTableBordersItem1 is the sub-menu of border toggles that follows. Each toggles one
    ''' side or set of sides of the selected cells, and the reset item removes borders from all of
    ''' them.
    ''' </summary>
    Friend WithEvents ChangeTableBordersItem1 As DevExpress.XtraRichEdit.UI.ChangeTableBordersItem
    Friend WithEvents ToggleTableCellsBottomBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomBorderItem
    Friend WithEvents ToggleTableCellsTopBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopBorderItem
    Friend WithEvents ToggleTableCellsLeftBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsLeftBorderItem
    Friend WithEvents ToggleTableCellsRightBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsRightBorderItem
    Friend WithEvents ResetTableCellsAllBordersItem1 As DevExpress.XtraRichEdit.UI.ResetTableCellsAllBordersItem
    Friend WithEvents ToggleTableCellsAllBordersItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsAllBordersItem
    Friend WithEvents ToggleTableCellsOutsideBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsOutsideBorderItem
    Friend WithEvents ToggleTableCellsInsideBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideBorderItem
    Friend WithEvents ToggleTableCellsInsideHorizontalBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideHorizontalBorderItem
    Friend WithEvents ToggleTableCellsInsideVerticalBorderItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsInsideVerticalBorderItem
    ''' <summary>
    ''' Shows or hides gridlines on tables without borders; this affects only the view, not the
    ''' borders saved with the document.
    ''' </summary>
    Friend WithEvents ToggleShowTableGridLinesItem1 As DevExpress.XtraRichEdit.UI.ToggleShowTableGridLinesItem
    ''' <summary>
    ''' Applies a background color to the selected table cells.
    ''' </summary>
    Friend WithEvents ChangeTableCellsShadingItem1 As DevExpress.XtraRichEdit.UI.ChangeTableCellsShadingItem
    ''' <summary>
    ''' SelectTableElementsItem1 is the sub-menu of the cell, column, row and whole-table selection
    ''' items below it. Selecting first sets the scope for the border and shading commands.
    ''' </summary>
    Friend WithEvents SelectTableElementsItem1 As DevExpress.XtraRichEdit.UI.SelectTableElementsItem
    Friend WithEvents SelectTableCellItem1 As DevExpress.XtraRichEdit.UI.SelectTableCellItem
    Friend WithEvents SelectTableColumnItem1 As DevExpress.XtraRichEdit.UI.SelectTableColumnItem
    Friend WithEvents SelectTableRowItem1 As DevExpress.XtraRichEdit.UI.SelectTableRowItem
    Friend WithEvents SelectTableItem1 As DevExpress.XtraRichEdit.UI.SelectTableItem
    ''' <summary>
    ''' Opens the dialog for the properties of the table, rows, columns and cells.
    ''' </summary>
    Friend WithEvents ShowTablePropertiesFormItem1 As DevExpress.XtraRichEdit.UI.ShowTablePropertiesFormItem
    ''' <summary>
    ''' DeleteTableElementsItem1 is the sub-menu of the delete items below it. The cells form asks
    ''' how neighboring cells shift, while the column, row and table items delete directly.
    ''' </summary>
    Friend WithEvents DeleteTableElementsItem1 As DevExpress.XtraRichEdit.UI.DeleteTableElementsItem
    Friend WithEvents ShowDeleteTableCellsFormItem1 As DevExpress.XtraRichEdit.UI.ShowDeleteTableCellsFormItem
    Friend WithEvents DeleteTableColumnsItem1 As DevExpress.XtraRichEdit.UI.DeleteTableColumnsItem
    Friend WithEvents DeleteTableRowsItem1 As DevExpress.XtraRichEdit.UI.DeleteTableRowsItem
    Friend WithEvents DeleteTableItem1 As DevExpress.XtraRichEdit.UI.DeleteTableItem
    ''' <summary>
    ''' The insert items add a row or column next to the row or column that contains the caret, on
    ''' the side their names give.
    ''' </summary>
    Friend WithEvents InsertTableRowAboveItem1 As DevExpress.XtraRichEdit.UI.InsertTableRowAboveItem
    Friend WithEvents InsertTableRowBelowItem1 As DevExpress.XtraRichEdit.UI.InsertTableRowBelowItem
    Friend WithEvents InsertTableColumnToLeftItem1 As DevExpress.XtraRichEdit.UI.InsertTableColumnToLeftItem
    Friend WithEvents InsertTableColumnToRightItem1 As DevExpress.XtraRichEdit.UI.InsertTableColumnToRightItem
    ''' <summary>
    ''' Merging joins the selected cells into one. The split form asks for the number of rows and
    ''' columns to split a cell into, and splitting a table breaks it into two tables at the current
    ''' row.
    ''' </summary>
    Friend WithEvents MergeTableCellsItem1 As DevExpress.XtraRichEdit.UI.MergeTableCellsItem
    Friend WithEvents ShowSplitTableCellsForm1 As DevExpress.XtraRichEdit.UI.ShowSplitTableCellsForm
    Friend WithEvents SplitTableItem1 As DevExpress.XtraRichEdit.UI.SplitTableItem
    ''' <summary>
    ''' ToggleTableAutoFitItem1 is the sub-menu of the three sizing modes after it. Fitting to
    ''' contents, fitting to the window and fixed column width are alternatives for the same table.
    ''' </summary>
    Friend WithEvents ToggleTableAutoFitItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitItem
    Friend WithEvents ToggleTableAutoFitContentsItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitContentsItem
    Friend WithEvents ToggleTableAutoFitWindowItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitWindowItem
    Friend WithEvents ToggleTableFixedColumnWidthItem1 As DevExpress.XtraRichEdit.UI.ToggleTableFixedColumnWidthItem
    ''' <summary>
    ''' These nine items form a 3 by 3 grid that combines vertical placement (top, middle, bottom)
    ''' with horizontal placement (left, center, right). For example, MiddleCenter centers the
    ''' contents in both directions within the selected cells.
    ''' </summary>
    Friend WithEvents ToggleTableCellsTopLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopLeftAlignmentItem
    Friend WithEvents ToggleTableCellsMiddleLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleLeftAlignmentItem
    Friend WithEvents ToggleTableCellsBottomLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomLeftAlignmentItem
    Friend WithEvents ToggleTableCellsTopCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopCenterAlignmentItem
    Friend WithEvents ToggleTableCellsMiddleCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleCenterAlignmentItem
    Friend WithEvents ToggleTableCellsBottomCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomCenterAlignmentItem
    Friend WithEvents ToggleTableCellsTopRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopRightAlignmentItem
    Friend WithEvents ToggleTableCellsMiddleRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleRightAlignmentItem
    Friend WithEvents ToggleTableCellsBottomRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomRightAlignmentItem
    ''' <summary>
    ''' Opens the dialog for table-wide options such as default cell margins and spacing.
    ''' </summary>
    Friend WithEvents ShowTableOptionsFormItem1 As DevExpress.XtraRichEdit.UI.ShowTableOptionsFormItem
    ''' <summary>
    ''' The fill color, outline color and outline weight items format the selected floating object;
    ''' the outline weight item gets its drop-down editor from
    ''' RepositoryItemFloatingObjectOutlineWeight1.
    ''' </summary>
    Friend WithEvents ChangeFloatingObjectFillColorItem1 As DevExpress.XtraRichEdit.UI.ChangeFloatingObjectFillColorItem
    Friend WithEvents ChangeFloatingObjectOutlineColorItem1 As DevExpress.XtraRichEdit.UI.ChangeFloatingObjectOutlineColorItem
    Friend WithEvents ChangeFloatingObjectOutlineWeightItem1 As DevExpress.XtraRichEdit.UI.ChangeFloatingObjectOutlineWeightItem
    Friend WithEvents RepositoryItemFloatingObjectOutlineWeight1 As DevExpress.XtraRichEdit.Forms.Design.RepositoryItemFloatingObjectOutlineWeight
    ''' <summary>
    ''' ChangeFloatingObjectTextWrapTypeItem1 is the sub-menu of the six wrap modes after it.
    ''' Square, tight, through and top-and-bottom make the text flow around the object, while behind
    ''' and in front of the text place it on a layer under or over the text.
    ''' </summary>
    Friend WithEvents ChangeFloatingObjectTextWrapTypeItem1 As DevExpress.XtraRichEdit.UI.ChangeFloatingObjectTextWrapTypeItem
    Friend WithEvents SetFloatingObjectSquareTextWrapTypeItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectSquareTextWrapTypeItem
    Friend WithEvents SetFloatingObjectTightTextWrapTypeItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectTightTextWrapTypeItem
    Friend WithEvents SetFloatingObjectThroughTextWrapTypeItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectThroughTextWrapTypeItem
    Friend WithEvents SetFloatingObjectTopAndBottomTextWrapTypeItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectTopAndBottomTextWrapTypeItem
    Friend WithEvents SetFloatingObjectBehindTextWrapTypeItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectBehindTextWrapTypeItem
    Friend WithEvents SetFloatingObjectInFrontOfTextWrapTypeItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectInFrontOfTextWrapTypeItem
    ''' <summary>
    ''' ChangeFloatingObjectAlignmentItem1 is the sub-menu of a 3 by 3 grid of positions that
    ''' combine top, middle or bottom with left, center or right. For example, BottomRight places
    ''' the object in the lower right corner.
    ''' </summary>
    Friend WithEvents ChangeFloatingObjectAlignmentItem1 As DevExpress.XtraRichEdit.UI.ChangeFloatingObjectAlignmentItem
    Friend WithEvents SetFloatingObjectTopLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectTopLeftAlignmentItem
    Friend WithEvents SetFloatingObjectTopCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectTopCenterAlignmentItem
    Friend WithEvents SetFloatingObjectTopRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectTopRightAlignmentItem
    Friend WithEvents SetFloatingObjectMiddleLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectMiddleLeftAlignmentItem
    Friend WithEvents SetFloatingObjectMiddleCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectMiddleCenterAlignmentItem
    Friend WithEvents SetFloatingObjectMiddleRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectMiddleRightAlignmentItem
    Friend WithEvents SetFloatingObjectBottomLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectBottomLeftAlignmentItem
    Friend WithEvents SetFloatingObjectBottomCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectBottomCenterAlignmentItem
    Friend WithEvents SetFloatingObjectBottomRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.SetFloatingObjectBottomRightAlignmentItem
    ''' <summary>
    ''' The bring-forward and send-backward sub-menus change stacking order. Forward and backward
    ''' move the object one level, front and back move it to the top or bottom of the stack, and the
    ''' text variants move it in front of or behind the text layer.
    ''' </summary>
    Friend WithEvents FloatingObjectBringForwardSubItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectBringForwardSubItem
    Friend WithEvents FloatingObjectBringForwardItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectBringForwardItem
    Friend WithEvents FloatingObjectBringToFrontItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectBringToFrontItem
    Friend WithEvents FloatingObjectBringInFrontOfTextItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectBringInFrontOfTextItem
    Friend WithEvents FloatingObjectSendBackwardSubItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectSendBackwardSubItem
    Friend WithEvents FloatingObjectSendBackwardItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectSendBackwardItem
    Friend WithEvents FloatingObjectSendToBackItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectSendToBackItem
    Friend WithEvents FloatingObjectSendBehindTextItem1 As DevExpress.XtraRichEdit.UI.FloatingObjectSendBehindTextItem
    ''' <summary>
    ''' A contextual ribbon category that appears only while a pivot dashboard item is selected. It
    ''' adds data-side commands (filtering, interactivity, layout) and design commands for that
    ''' item.
    ''' </summary>
    Friend WithEvents PivotToolsRibbonPageCategory1 As DevExpress.DashboardWin.Bars.PivotToolsRibbonPageCategory
    Friend WithEvents DataRibbonPage1 As DevExpress.DashboardWin.Bars.DataRibbonPage
    Friend WithEvents FilteringRibbonPageGroup1 As DevExpress.DashboardWin.Bars.FilteringRibbonPageGroup
    Friend WithEvents InteractivitySettingsRibbonPageGroup1 As DevExpress.DashboardWin.Bars.InteractivitySettingsRibbonPageGroup
    Friend WithEvents PivotLayoutRibbonPageGroup1 As DevExpress.DashboardWin.Bars.PivotLayoutRibbonPageGroup
    Friend WithEvents DashboardItemDesignRibbonPage11 As DevExpress.DashboardWin.Bars.DashboardItemDesignRibbonPage
    Friend WithEvents CommonItemDesignRibbonPageGroup11 As DevExpress.DashboardWin.Bars.CommonItemDesignRibbonPageGroup
    ''' <summary>
    ''' A contextual ribbon category for grid dashboard items. DataRibbonPage2 and
    ''' FilteringRibbonPageGroup2 are separate instances of the pivot category's page and group
    ''' types, since a ribbon page belongs to one category.
    ''' </summary>
    Friend WithEvents GridToolsRibbonPageCategory1 As DevExpress.DashboardWin.Bars.GridToolsRibbonPageCategory
    Friend WithEvents DataRibbonPage2 As DevExpress.DashboardWin.Bars.DataRibbonPage
    Friend WithEvents FilteringRibbonPageGroup2 As DevExpress.DashboardWin.Bars.FilteringRibbonPageGroup
    ''' <summary>
    ''' Rich-edit page groups for merging table cells, sizing cells and aligning cell contents. They
    ''' lay out the table items declared above.
    ''' </summary>
    Friend WithEvents TableMergeRibbonPageGroup1 As DevExpress.XtraRichEdit.UI.TableMergeRibbonPageGroup
    Friend WithEvents TableCellSizeRibbonPageGroup1 As DevExpress.XtraRichEdit.UI.TableCellSizeRibbonPageGroup
    Friend WithEvents TableAlignmentRibbonPageGroup1 As DevExpress.XtraRichEdit.UI.TableAlignmentRibbonPageGroup
    ''' <summary>
    ''' The floating picture tools page with its shape style and arrange groups lays out the
    ''' floating object fill, outline, wrap, alignment and ordering items for the selected floating
    ''' picture.
    ''' </summary>
    Friend WithEvents FloatingPictureToolsFormatPage1 As DevExpress.XtraRichEdit.UI.FloatingPictureToolsFormatPage
    Friend WithEvents FloatingPictureToolsShapeStylesPageGroup1 As DevExpress.XtraRichEdit.UI.FloatingPictureToolsShapeStylesPageGroup
    Friend WithEvents FloatingPictureToolsArrangePageGroup1 As DevExpress.XtraRichEdit.UI.FloatingPictureToolsArrangePageGroup
    ''' <summary>
    ''' The Home page of the dashboard designer holds the groups for file commands, undo and redo
    ''' history, inserting dashboard items, operations on items and on item groups, and
    ''' dashboard-wide design settings.
    ''' </summary>
    Friend WithEvents HomeRibbonPage1 As DevExpress.DashboardWin.Bars.HomeRibbonPage
    Friend WithEvents FileRibbonPageGroup1 As DevExpress.DashboardWin.Bars.FileRibbonPageGroup
    Friend WithEvents QuickAccessHistoryRibbonPageGroup1 As DevExpress.DashboardWin.Bars.QuickAccessHistoryRibbonPageGroup
    Friend WithEvents HistoryRibbonPageGroup1 As DevExpress.DashboardWin.Bars.HistoryRibbonPageGroup
    Friend WithEvents InsertRibbonPageGroup1 As DevExpress.DashboardWin.Bars.InsertRibbonPageGroup
    Friend WithEvents ItemOperationRibbonPageGroup1 As DevExpress.DashboardWin.Bars.ItemOperationRibbonPageGroup
    Friend WithEvents GroupOperationRibbonPageGroup1 As DevExpress.DashboardWin.Bars.GroupOperationRibbonPageGroup
    Friend WithEvents DashboardDesignRibbonPageGroup1 As DevExpress.DashboardWin.Bars.DashboardDesignRibbonPageGroup
    ''' <summary>
    ''' The data source page groups commands for creating and editing data sources, editing SQL
    ''' queries, working with extract data sources and filtering data at the source.
    ''' </summary>
    Friend WithEvents DataSourceRibbonPage1 As DevExpress.DashboardWin.Bars.DataSourceRibbonPage
    Friend WithEvents DataSourceRibbonPageGroup1 As DevExpress.DashboardWin.Bars.DataSourceRibbonPageGroup
    Friend WithEvents SqlDataSourceQueryRibbonPageGroup1 As DevExpress.DashboardWin.Bars.SqlDataSourceQueryRibbonPageGroup
    Friend WithEvents ExtractSourceRibbonPageGroup1 As DevExpress.DashboardWin.Bars.ExtractSourceRibbonPageGroup
    Friend WithEvents DataSourceFilteringRibbonPageGroup1 As DevExpress.DashboardWin.Bars.DataSourceFilteringRibbonPageGroup
    ''' <summary>
    ''' The View page holds the skin selector; changing the skin restyles every control that uses
    ''' the shared look-and-feel.
    ''' </summary>
    Friend WithEvents ViewRibbonPage1 As DevExpress.DashboardWin.Bars.ViewRibbonPage
    Friend WithEvents SkinsRibbonPageGroup1 As DevExpress.DashboardWin.Bars.SkinsRibbonPageGroup
    ''' <summary>
    ''' Context menu shown over dashboard items in the designer.
    ''' </summary>
    Friend WithEvents DashboardPopupMenu1 As DevExpress.DashboardWin.DashboardPopupMenu
    ''' <summary>
    ''' Links the dashboard bar items and ribbon pages to the dashboard designer they command, so
    ''' their enabled and checked states follow the designer's current selection.
    ''' </summary>
    Friend WithEvents DashboardBarController1 As DevExpress.DashboardWin.Bars.DashboardBarController
    ''' <summary>
    ''' Links the rich-edit command items to the editor used for text box dashboard items. Until it
    ''' is linked to an editor, those items have no control to act on.
    ''' </summary>
    Friend WithEvents TextBoxEditorBarController1 As DevExpress.DashboardWin.Bars.TextBoxEditorBarController

#End Region

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the two declarations below it.
    ''' </summary>
    Dim _sqlConnection As RALVELIN.Public.Poblic.SQL_Conn
    ''' <summary>
    ''' A private field of its own, separate from the form's DialogResult property, so assigning it
    ''' does not close a modal form. Until assigned it holds DialogResult.None.
    ''' </summary>
    Private _dialogResult As DialogResult
    ''' <summary>
    ''' Holds a dashboard name as a String; until assigned it is Nothing.
    ''' </summary>
    Private _dashboardName As String
End Class
