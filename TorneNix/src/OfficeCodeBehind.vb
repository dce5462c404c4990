' Connects an Excel workbook to three sheet handlers and passes workbook events to them. _Startup
' must run first, because it sets ThisApplication and ThisWorkbook, and the handlers reach both
' through this object. Opening the workbook binds the three navigation buttons on the メニュー sheet,
' and each button activates its target sheet. Activating a known worksheet creates its handler
' once and then calls SheetActivate on every visit, so a handler keeps its state between visits.
' Closing or saving the workbook asks the BillShipSheetCode and StockMaintenance handlers to clear
' their sheets.
Imports System.Web.Services.Protocols
Imports System.Web.Services

Imports Excel = Microsoft.Office.Interop.Excel
Imports TorneNix.TALTANOR_WS
Imports Microsoft.Vbe.Interop.Forms
Imports Microsoft.Office.Tools


Public Class OfficeCodeBehind

    ''' <summary>
    ''' Set by _Startup and cleared by _Shutdown; WithEvents binds the Open, BeforeClose and
    ''' SheetActivate handlers below to whichever workbook is assigned here.
    ''' </summary>
    Friend WithEvents ThisWorkbook As Excel.Workbook
    Friend WithEvents ThisApplication As Excel.Application


    ''' <summary>
    ''' Each handler is created the first time its sheet is activated and reused afterwards; it
    ''' stays Nothing until then, which BeforeClose checks before calling it.
    ''' </summary>
    Private billShipSheet As BillShipSheetCode

    Private stockMaintenanceSheet As StockMaintenance

    Private orderSheet As Order


    Private WithEvents GoOrderButton As CommandButton
    Private WithEvents GoBillShipButton As CommandButton
    Private WithEvents GoStockButton As CommandButton

    Public Sub _Startup(ByVal application As Object, ByVal workbook As Object)
        ThisApplication = CType(application, Excel.Application)
        ThisWorkbook = CType(workbook, Excel.Workbook)

    End Sub

    Public Sub _Shutdown()
        ThisApplication = Nothing
        ThisWorkbook = Nothing
    End Sub

    ''' <summary>
    ''' Searches whichever sheet is active at call time, so the result depends on when it is called.
    ''' </summary>
    Public Function FindControl(ByVal name As String) As Object
        Return FindControl(name, CType(ThisWorkbook.ActiveSheet, Excel.Worksheet))
    End Function

    ''' <summary>
    ''' Any failure, such as no OLE object with that name, is swallowed and yields Nothing.
    ''' </summary>
    Public Function FindControl(ByVal name As String, ByVal sheet As Excel.Worksheet) As Object
        Try
            ' OLEObjects indexed by name returns Excel's wrapper; its Object property is the
            ' embedded Forms control itself, which raises Click.
            Dim oleObject As Excel.OLEObject = sheet.OLEObjects(name)
            Return oleObject.Object
        Catch ex As Exception
        End Try
        Return Nothing
    End Function


    Private Sub ThisWorkbook_Open() Handles ThisWorkbook.Open

        ' The buttons sit on the menu sheet, whichever sheet is active at open.
        Dim menu As Excel.Worksheet = CType(ThisWorkbook.Sheets("メニュー"), Excel.Worksheet)
        ' Assigning the WithEvents fields hooks the Click handlers below; a missing button leaves
        ' its field Nothing and its click handler unhooked.
        GoOrderButton = CType(FindControl("GoOrderButton", menu), CommandButton)
        GoBillShipButton = CType(FindControl("GoBillShipButton", menu), CommandButton)
        GoStockButton = CType(FindControl("GoStockButton", menu), CommandButton)

    End Sub

    Private Sub ThisWorkbook_BeforeClose(ByRef Cancel As Boolean) Handles ThisWorkbook.BeforeClose
        '出荷、請求書シートのクローズ処理
        If Not billShipSheet Is Nothing Then
            billShipSheet.WorkbookClose()
        End If

        '在庫メンテナンスシートのクローズ処理
        If Not stockMaintenanceSheet Is Nothing Then
            stockMaintenanceSheet.WorkbookClose()
        End If
    End Sub

    Private Sub ThisWorkbook_SheetActivate(ByVal Sh As Object) Handles ThisWorkbook.SheetActivate

        'シートがアクティベートされた時に、呼ばれる。
        ' A chart sheet is no worksheet and has nothing to load.
        Dim sheet As Excel.Worksheet = TryCast(Sh, Excel.Worksheet)
        If sheet Is Nothing Then Return

        ' Matching uses the exact tab name, so renaming a sheet in Excel stops its handler from
        ' loading.
        Select Case sheet.Name
            Case "注文フォーム"

                If orderSheet Is Nothing Then
                    orderSheet = New Order(Me)
                End If
                orderSheet.SheetActivate(sheet)

            Case "在庫メンテナンス"
                If stockMaintenanceSheet Is Nothing Then
                    stockMaintenanceSheet = New StockMaintenance(Me)
                End If
                stockMaintenanceSheet.SheetActivate(sheet)

            Case "請求書・出庫指示書"
                If billShipSheet Is Nothing Then
                    billShipSheet = New BillShipSheetCode(Me)
                End If
                billShipSheet.SheetActivate(sheet)

        End Select
    End Sub

    ''' <summary>
    ''' ThisApplication raises this event for every workbook saved in the Excel session, not only
    ''' this one.
    ''' </summary>
    Private Sub ThisApplication_WorkbookBeforeSave(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByVal SaveAsUI As Boolean, ByRef Cancel As Boolean) Handles ThisApplication.WorkbookBeforeSave
        ' Runs the same cleanup as on close when this workbook is saved, so loaded stock rows are
        ' cleared before saving. Cancel is passed through unchanged.
        If Wb.Name = ThisWorkbook.Name Then Me.ThisWorkbook_BeforeClose(Cancel)
    End Sub

    '請求書画面への遷移ボタン
    Private Sub GoBillShipButton_Click() Handles GoBillShipButton.Click
        ' Activating the sheet raises SheetActivate, which creates and loads the matching handler;
        ' the buttons do no loading themselves.
        ThisWorkbook.Sheets("請求書・出庫指示書").Activate()
    End Sub

    '注文画面への遷移ボタン
    Private Sub GoOrderButton_Click() Handles GoOrderButton.Click
        ThisWorkbook.Sheets("注文フォーム").Activate()
    End Sub

    '在庫メンテナンス画面への遷移ボタン
    Private Sub GoStockButton_Click() Handles GoStockButton.Click
        ThisWorkbook.Sheets("在庫メンテナンス").Activate()
    End Sub

End Class
