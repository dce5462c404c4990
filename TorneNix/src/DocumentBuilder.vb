' Fills Word templates from one web-service result and saves one Word file per record:
' CreateBillDocument writes an invoice for each bill, and CreateShipDocument writes a shipping
' order for each ship entry. Both methods reopen the template from the host workbook's folder for
' every record. They write into regions found by XPath in the template's custom XML namespace and
' save the copy under a name built from the order id. The constructor only stores the host class
' and the data, and both methods read that shared state. Each method returns early when the data
' is Nothing or has no records of its kind.
Imports Word = Microsoft.Office.Interop.Word

Public Class DocumentBuilder
	''' <summary>
	''' Template file names, resolved against the folder of the host workbook.
	''' </summary>
	Const BILLDOCUMENT_NAME As String = "請求書.doc"
	Const SHIPDOCUMENT_NAME As String = "出荷指示書.doc"

	Private mainClass As OfficeCodeBehind
	Private data As TALTANOR_WS.BillAndShipReturn

	Friend Sub New(ByVal MainClass As OfficeCodeBehind, ByVal Data As TALTANOR_WS.BillAndShipReturn)
		Me.mainClass = MainClass
		Me.data = Data
	End Sub

	Friend Sub CreateBillDocument()
		If data Is Nothing Then Return
		If data.Bills.Length = 0 Then Return

		Dim wordApp As New Word.ApplicationClass
		' Word is shown and stays running after the method ends, because the Finally only drops
		' the reference.
		wordApp.Visible = True
		Dim document As Word.Document
		Try
			For Each bill As TorneNix.TALTANOR_WS.Bill In data.Bills
				' Reopening the template for each bill gives every invoice a fresh copy, and
				' SaveAs writes it under a new name, so the template file is not saved over.
				document = wordApp.Documents.Open(mainClass.ThisWorkbook.Path & "\" & BILLDOCUMENT_NAME)
				document.SelectSingleNode("//ns1:CustomerName", "xmlns:ns1='urn:fentelix:intellinet:documents:bill'").Range.Text = bill.CustomerName

				' The items table is the first table inside the Items region, and row 1 is taken
				' as the header, so item i goes to row i + 2.
				Dim table As Word.Table = document.SelectSingleNode("//ns1:Items", "xmlns:ns1='urn:fentelix:intellinet:documents:bill'").Range.Tables(1)
				Dim i As Integer
				' The columns are product name, quantity, a fixed unit word, unit price and
				' subtotal, and price or subtotal stays as in the template when its Specified flag
				' is False.
				For i = 0 To bill.Items.Length - 1
					table.Rows(i + 2).Cells(1).Range.Text = bill.Items(i).ProductName
					table.Rows(i + 2).Cells(2).Range.Text = bill.Items(i).Quantity
					table.Rows(i + 2).Cells(3).Range.Text = "個"
					If bill.Items(i).PriceSpecified Then
						table.Rows(i + 2).Cells(4).Range.Text = bill.Items(i).Price.ToString("C")
					End If
					If bill.Items(i).SubTotalSpecified Then
						table.Rows(i + 2).Cells(5).Range.Text = bill.Items(i).SubTotal.ToString("C")
					End If
					' Leaving after index 9 writes at most ten items, in rows 2 to 11. No rows are
					' added here, so those rows have to exist in the template and later items of
					' the bill are not written.
					If i = 9 Then Exit For
				Next

				document.SelectSingleNode("//ns1:TotalPrice", "xmlns:ns1='urn:fentelix:intellinet:documents:bill'").Range.Text = bill.TotalPrice.ToString("C")
				' Tax is a flat 5 percent of TotalPrice: a total of 1000 gives 50 here and 1050 in
				' both TotalPriceWithTax regions below.
				document.SelectSingleNode("//ns1:Tax", "xmlns:ns1='urn:fentelix:intellinet:documents:bill'").Range.Text = (Convert.ToDouble(bill.TotalPrice) * 0.05).ToString("C")

				' The template holds two TotalPriceWithTax regions, and SelectNodes items count
				' from 1, so Item(1) and Item(2) are both regions and get the same value.
				document.SelectNodes("//ns1:TotalPriceWithTax", "xmlns:ns1='urn:fentelix:intellinet:documents:bill'").Item(1).Range.Text = (Convert.ToDouble(bill.TotalPrice) * 1.05).ToString("C")
				document.SelectNodes("//ns1:TotalPriceWithTax", "xmlns:ns1='urn:fentelix:intellinet:documents:bill'").Item(2).Range.Text = (Convert.ToDouble(bill.TotalPrice) * 1.05).ToString("C")
				document.SaveAs(mainClass.ThisWorkbook.Path & "\" & "請求" & bill.OrderId.ToString() & ".doc")
				document = Nothing
			Next
		Catch e As Exception
			MessageBox.Show(e.Message)
		Finally
			wordApp = Nothing
		End Try
	End Sub

	Friend Sub CreateShipDocument()
		If data Is Nothing Then Return
		If data.Ships.Length = 0 Then Return

		Dim wordApp As New Word.ApplicationClass
		wordApp.Visible = True
		Dim document As Word.Document
		Try
			For Each Ship As TorneNix.TALTANOR_WS.Ship In data.Ships
				document = wordApp.Documents.Open(mainClass.ThisWorkbook.Path & "\" & SHIPDOCUMENT_NAME)
				document.SelectSingleNode("//ns1:EmployeeInCharge", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Text = Ship.EmployeeInCharge
				document.SelectSingleNode("//ns1:EmployeeOfOrder", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Text = Ship.EmployeeOfOrder
				document.SelectSingleNode("//ns1:OrderId", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Text = Ship.OrderId.ToString()

				document.SelectSingleNode("//ns1:CustomerName", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Text = Ship.CustomerName
				document.SelectSingleNode("//ns1:CustomerAddress", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Text = Ship.CustomerAddress
				document.SelectSingleNode("//ns1:CustomerTel", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Text = Ship.CustomerTel
				document.SelectSingleNode("//ns1:CustomerFax", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Text = Ship.CustomerFax

				' The layout matches the bill table: header in row 1 and item i in row i + 2.
				Dim table As Word.Table = document.SelectSingleNode("//ns1:Items", "xmlns:ns1='urn:fentelix:intellinet:documents:ship'").Range.Tables(1)
				Dim i As Integer
				For i = 0 To Ship.Items.Length - 1
					' One row is added per item, so this table grows with the item count and has
					' no ten-item limit.
					table.Rows.Add()
					If Ship.Items(i).ProductIdSpecified Then
						table.Rows(i + 2).Cells(1).Range.Text = Ship.Items(i).ProductId
					End If
					table.Rows(i + 2).Cells(2).Range.Text = Ship.Items(i).ProductName
					table.Rows(i + 2).Cells(3).Range.Text = Ship.Items(i).Quantity
					table.Rows(i + 2).Cells(4).Range.Text = "個"
				Next
				' After the loop i equals the item count, so this deletes the row just past the
				' last filled one. With three items, rows 2 to 4 are filled and row 5 is removed;
				' with no items, row 2 is removed.
				table.Rows(i + 2).Delete()
				document.SaveAs(mainClass.ThisWorkbook.Path & "\" & "出荷指示" & Ship.OrderId.ToString() & ".doc")
				document = Nothing
			Next
		Catch e As Exception
			MessageBox.Show(e.Message)
		Finally
			wordApp = Nothing
		End Try
	End Sub
End Class
