' Loads orders from a web service into an Excel sheet, one order per row from row 2, and puts a
' Forms checkbox in the bill or ship column of each order that has no bill or ship date.
' Activating the sheet clears the old checkboxes and order rows, then starts an asynchronous
' fetch. Its callback fills the rows and stores the order count in ordersLength, which later
' clearing and checkbox scanning rely on. Clicking BillShip sends the IDs of ticked orders in one
' request, reloads the sheet and starts two threads that build the bill and ship documents from
' the reply.
Imports TorneNix.TALTANOR_WS
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Vbe.Interop.Forms

Public Class BillShipSheetCode
    ''' <summary>
    ''' Row height in points for every order row, so the checkboxes sized from each cell fit inside
    ''' it.
    ''' </summary>
    Private Const ROW_HEIGHT As Integer = 27
    Private mainClass As OfficeCodeBehind
    Private WithEvents BillShip As CommandButton
    ''' <summary>
    ''' Order count from the last completed fetch, zero until the first callback finishes; rows 2
    ''' through ordersLength + 1 are treated as order rows.
    ''' </summary>
    Private ordersLength As Integer

    ''' <summary>
    ''' Sheet last filled, kept so WorkbookClose can clear it.
    ''' </summary>
    Private billShipSheet As Excel.Worksheet
    Public Sub New(ByVal MainClass As OfficeCodeBehind)
        Me.mainClass = MainClass
    End Sub
    ''' <summary>
    ''' Clearing runs first and uses the previous ordersLength. The button is found again so its
    ''' Click reaches BillShip_Click. The rows are filled later by the callback.
    ''' </summary>
    Friend Sub SheetActivate(ByVal sheet As Excel.Worksheet)
        Call ClearShipBillSheet(sheet)
        BillShip = CType(mainClass.FindControl("BillShip"), CommandButton)

        Call ShipAndBill(sheet)
        billShipSheet = sheet
    End Sub
    Friend Sub WorkbookClose()
        If Not billShipSheet Is Nothing Then
            Call ClearShipBillSheet(billShipSheet)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every OLE object with the checkbox ProgID, then clears the order rows; for example,
    ''' ordersLength 3 clears rows "2:4".
    ''' </summary>
    Private Sub ClearShipBillSheet(ByVal sheet As Excel.Worksheet)
        For Each obj As Excel.OLEObject In sheet.OLEObjects
            If obj.progID = "Forms.CheckBox.1" Then
                obj.Delete()
            End If
        Next

        If ordersLength > 0 Then
            sheet.Rows("2:" & (ordersLength - 1 + 2).ToString).Clear()
        End If
    End Sub

    ''' <summary>
    ''' Passes both the sheet and the proxy in the async state so the callback can end the call on
    ''' the same proxy. The callback's Finally restores the cursor.
    ''' </summary>
    Private Sub ShipAndBill(ByVal sheet As Excel.Worksheet)
        mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlWait
        Try
            Dim ws As New TALTANOR_WS.TALTANOR_WebService
            ws.BeginGetAllOrders(AddressOf ShipAndBillCallback, New Object() {sheet, ws})
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ShipAndBillCallback(ByVal ar As System.IAsyncResult)
        Try
            ' Unpacked in the order it was packed: index 0 is the sheet, index 1 the proxy.
            Dim args As Object() = CType(ar.AsyncState, Object())
            Dim ws As TALTANOR_WS.TALTANOR_WebService = CType(args(1), TALTANOR_WS.TALTANOR_WebService)
            Dim sheet As Excel.Worksheet = CType(args(0), Excel.Worksheet)
            Dim orders As TALTANOR_WS.Order() = ws.EndGetAllOrders(ar)
            ordersLength = orders.Length

            ' 行高さ調節
            sheet.Rows("2:" & (ordersLength - 1 + 2).ToString).RowHeight = ROW_HEIGHT

            ' Order i goes to row i + 2, leaving row 1 free; columns 1 to 6 hold ID, customer,
            ' employee, order date, bill date and ship date.
            For i As Integer = 0 To ordersLength - 1
                ' CallBillAndShipWebService later parses this text back into a Guid.
                sheet.Cells(i + 2, 1) = orders(i).OrderId.ToString
                sheet.Cells(i + 2, 2) = orders(i).CustomerName
                sheet.Cells(i + 2, 3) = orders(i).EmployeeName
                sheet.Cells(i + 2, 4) = orders(i).OrderDate

                If (orders(i).BillDateSpecified) Then
                    sheet.Cells(i + 2, 5) = orders(i).BillDate.ToString("yyyy/MM/dd HH:mm")
                Else
                    Dim billCell As Excel.Range = CType(sheet.Cells(i + 2, 5), Excel.Range)
                    ' Named B plus the row, so order 0 gives "B2"; the click handler finds the
                    ' checkbox by this name. It sits in the cell with a 2-point inset.
                    Dim checkBoxName As String = "B" & (i + 2).ToString
                    sheet.OLEObjects.Add(ClassType:="Forms.CheckBox.1", _
                                         Link:=False, _
                                         DisplayAsIcon:=False, _
                                         Left:=billCell.Left + 2, _
                                         Top:=billCell.Top + 2, _
                                         Width:=billCell.Width - 2, _
                                         Height:=billCell.Height - 2).Name = checkBoxName
                    ' Looked up again by name to reach the Forms CheckBox and set its caption.
                    Dim nCheckbox As CheckBox = CType(mainClass.FindControl(checkBoxName, sheet), CheckBox)
                    nCheckbox.Caption = "請求"
                End If

                If (orders(i).ShipDateSpecified) Then
                    sheet.Cells(i + 2, 6) = orders(i).ShipDate
                Else
                    Dim shipCell As Excel.Range = CType(sheet.Cells(i + 2, 6), Excel.Range)
                    ' Same scheme with S, so the second order gives "S3".
                    Dim checkBoxName As String = "S" & (i + 2).ToString
                    sheet.OLEObjects.Add(ClassType:="Forms.CheckBox.1", _
                                         Link:=False, _
                                         DisplayAsIcon:=False, _
                                         Left:=shipCell.Left + 2, _
                                         Top:=shipCell.Top + 2, _
                                         Width:=shipCell.Width - 2, _
                                         Height:=shipCell.Height - 2).Name = checkBoxName
                    Dim nCheckbox As CheckBox = CType(mainClass.FindControl(checkBoxName, sheet), CheckBox)
                    nCheckbox.Caption = "出庫指示"

                End If
            Next
        Catch ex As Net.WebException
            MessageBox.Show("Webサービスに接続できませんでした。" & ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Restores the wait cursor set in ShipAndBill, whatever the outcome.
            mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        End Try
    End Sub

    ''' <summary>
    ''' Sends the ticked IDs before reloading, so the new rows reflect the processed orders. Both
    ''' threads share one builder and reply.
    ''' </summary>
    Private Sub BillShip_Click() Handles BillShip.Click
        Dim bAndS As TALTANOR_WS.BillAndShipReturn = CallBillAndShipWebService()
        SheetActivate(mainClass.ThisWorkbook.ActiveSheet)
        Dim builder As New DocumentBuilder(mainClass, bAndS)
        Dim thBill As New Threading.Thread(AddressOf builder.CreateBillDocument)
        thBill.Start()
        Dim thShip As New Threading.Thread(AddressOf builder.CreateShipDocument)
        thShip.Start()
    End Sub

    Private Function CallBillAndShipWebService() As TALTANOR_WS.BillAndShipReturn
        mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlWait
        Try
            Dim billIDs As New ArrayList
            Dim shipIDs As New ArrayList

            ' Scans the active sheet's order rows. A row with no checkbox, because its date is
            ' already set, is skipped by the Nothing check.
            For i As Integer = 2 To ordersLength - 1 + 2
                Dim billCheckbox As CheckBox = CType(mainClass.FindControl("B" & i.ToString, _
                                                                           DirectCast(mainClass.ThisApplication.ActiveSheet, Excel.Worksheet)), _
                                                      CheckBox)
                If (Not billCheckbox Is Nothing AndAlso Convert.ToBoolean(billCheckbox.Value)) Then
                    ' Column 1 text must parse as a Guid; otherwise New Guid throws, and the catch
                    ' shows the message and returns Nothing.
                    billIDs.Add(New Guid(DirectCast(mainClass.ThisApplication.ActiveSheet.Cells(i, 1).Text, String)))
                End If

                Dim shipCheckbox As CheckBox = CType(mainClass.FindControl("S" & i.ToString, _
                                                                           DirectCast(mainClass.ThisApplication.ActiveSheet, Excel.Worksheet)), _
                                                     CheckBox)
                If (Not shipCheckbox Is Nothing AndAlso Convert.ToBoolean(shipCheckbox.Value)) Then
                    shipIDs.Add(New Guid(DirectCast(mainClass.ThisApplication.ActiveSheet.Cells(i, 1).Text, String)))
                End If
            Next

            ' With nothing ticked, returns Nothing without calling the service.
            If billIDs.Count = 0 And shipIDs.Count = 0 Then
                Return Nothing
            End If

            Dim req As New BillAndShip

            ' An empty list is sent as an empty array, not left unset.
            If (billIDs.Count > 0) Then
                req.IDsToBill = CType(billIDs.ToArray(GetType(Guid)), Guid())
            Else
                req.IDsToBill = New Guid() {}
            End If

            If (shipIDs.Count > 0) Then
                req.IDsToShip = CType(shipIDs.ToArray(GetType(Guid)), Guid())
            Else
                req.IDsToShip = New Guid() {}
            End If

            ' Synchronous call, so Excel shows the wait cursor until the reply arrives.
            Dim ws As New TALTANOR_WS.TALTANOR_WebService
            Return ws.ShipAndBill(req)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return Nothing
        Finally
            mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        End Try
    End Function
End Class
