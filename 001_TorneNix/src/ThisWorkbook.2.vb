Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' This receives the downloaded master data and the worksheet to fill.
''' </summary>
Public Delegate Sub MasterDataCallback(ByVal MasterData As TorneNix.TALTANOR_WS.MasterData, ByVal sheet As Excel.Worksheet)
