' Supplies customer, employee and product master data to a caller-supplied callback, either from
' an XML cache in the user's isolated storage or from the web service. BeginGetMasterData picks
' the newest cache file and asks the user whether to use it. It then starts either an asynchronous
' cache read or an asynchronous web-service call. Both completion handlers pass the result and the
' target worksheet to the stored callback through another asynchronous invoke, and a web-service
' result also replaces the cache. Failures in the completion handlers are shown in a message box
' and reset Excel's cursor to the default.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO.IsolatedStorage
Imports System.Xml.Serialization

Public Class MasterDataManager
    ''' <summary>
    ''' The timestamp has fixed-width digits, so string order matches time order, which the sort in
    ''' BeginGetMasterData relies on.
    ''' </summary>
    Const dateFormat As String = "yyyyMMddTHHmmss"
    Const namePattern As String = "intellinet.*.fentelix.xml"

    Private ThisApplication As Excel.Application
    ''' <summary>
    ''' Each BeginGetMasterData call sets this field and the completion handlers read it, so it
    ''' holds the callback of the latest call.
    ''' </summary>
    Private callback As MasterDataCallback

    Public Sub New(ByVal Application As Excel.Application)
        ThisApplication = Application
    End Sub

    ''' <summary>
    ''' Lets GetMasterDataFromCache run on a thread-pool thread through BeginInvoke.
    ''' </summary>
    Private Delegate Function CacheDelegate(ByVal name As String) As TALTANOR_WS.MasterData

    Public Function BeginGetMasterData(ByVal callback As MasterDataCallback, ByVal sheet As Excel.Worksheet) As IAsyncResult
        Me.callback = callback
        Dim isoStore As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForDomain()
        Dim dataNames() As String = isoStore.GetFileNames(namePattern)
        isoStore.Dispose()
        Dim dataName As String
        ' With no cache file the user is not asked, and the web service is called directly.
        If dataNames.Length <= 0 Then
            Return BeginGetMasterDataFromWebService(sheet)
        ElseIf dataNames.Length = 1 Then
            dataName = dataNames(0)
        ElseIf dataNames.Length > 0 Then
            ' Sorting by name puts the newest timestamp last.
            Array.Sort(dataNames)
            dataName = dataNames(dataNames.Length - 1)
        End If

        ' The timestamp is the 15 characters, the length of the format string, right after the
        ' "intellinet." prefix.
        Dim lastUpdatedTime As DateTime = DateTime.ParseExact(dataName.Substring("intellinet.".Length, dateFormat.Length), dateFormat, Nothing)

        Dim message As String = "顧客、社員、商品の各データが {0} に保管されています。保管されたデータを利用しますか？" & _
            vbCrLf & _
            "[はい]をクリックすると保管されたデータを利用します。[いいえ]をクリックすると、Webサービスから最新データを取得します。"
        If Windows.Forms.DialogResult.Yes = MessageBox.Show(String.Format(message, lastUpdatedTime.ToString("G")), "Bluebird Paper Ltd. - Order Management System", MessageBoxButtons.YesNo, MessageBoxIcon.Information) Then
            Dim cache As New CacheDelegate(AddressOf GetMasterDataFromCache)
            ' The delegate travels in the async state so that CacheMasterDataCallback can call
            ' EndInvoke on the same instance.
            Return cache.BeginInvoke(dataName, AddressOf CacheMasterDataCallback, New Object() {sheet, cache})
        Else
            Return BeginGetMasterDataFromWebService(sheet)
        End If
    End Function

    Private Function BeginGetMasterDataFromWebService(ByVal sheet As Excel.Worksheet) As IAsyncResult
        Try
            Dim webservice As New TALTANOR_WS.TALTANOR_WebService
            ' The proxy travels with the sheet in the async state because EndGetAllMasterData has
            ' to be called on the instance that began the call.
            Return webservice.BeginGetAllMasterData(AddressOf GetAllMasterDataCallback, New Object() {sheet, webservice})
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' When the call cannot be started, the caller gets Nothing instead of an IAsyncResult.
            Return Nothing
        End Try
    End Function

    Private Sub GetAllMasterDataCallback(ByVal ar As IAsyncResult)
        Try
            Dim values() As Object = DirectCast(ar.AsyncState, Object())
            Dim sheet As Excel.Worksheet = values(0)
            Dim webservice As TALTANOR_WS.TALTANOR_WebService = values(1)

            Dim master As TALTANOR_WS.MasterData = webservice.EndGetAllMasterData(ar)
            ' The sheet gets the data before the cache is written, so a cache that can't be written
            ' only shows its error.
            callback.BeginInvoke(master, sheet, AddressOf DummyCallback, callback)
            CacheMasterData(master)
        Catch ex As Net.WebException
            MessageBox.Show("Webサービスに接続できませんでした。" & ex.Message)
            ' No data reaches the sheet on this path, so the cursor is put back to the default
            ' pointer here.
            ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        End Try
    End Sub

    Private Sub CacheMasterData(ByVal master As TALTANOR_WS.MasterData)
        ' Every earlier cache file is deleted first, so the store normally keeps only the file
        ' written below.
        For Each fileName As String In IsolatedStorageFile.GetUserStoreForDomain.GetFileNames(namePattern)
            Dim isoStore As IsolatedStorageFile = IsolatedStorageFile.GetUserStoreForDomain()
            isoStore.DeleteFile(fileName)
        Next
        Dim dataName As String = "intellinet." & Date.Now.ToString(dateFormat) & ".fentelix.xml"
        ' CreateNew throws if the name already exists, and any exception here surfaces in the
        ' handlers of GetAllMasterDataCallback after the sheet has already received its data.
        Dim fStream As New IsolatedStorageFileStream(dataName, System.IO.FileMode.CreateNew)
        Dim xmlSerializer As New XmlSerializer(GetType(TALTANOR_WS.MasterData))
        Try
            xmlSerializer.Serialize(fStream, master)
        Finally
            fStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Completes the callback's asynchronous invoke, and the delegate arrives as the async state so
    ''' that EndInvoke runs on the instance that began it.
    ''' </summary>
    Private Sub DummyCallback(ByVal ar As IAsyncResult)
        Dim callback As MasterDataCallback = DirectCast(ar.AsyncState, MasterDataCallback)
        callback.EndInvoke(ar)
    End Sub

    Private Sub CacheMasterDataCallback(ByVal ar As IAsyncResult)
        Dim values() As Object = DirectCast(ar.AsyncState, Object())
        Dim sheet As Excel.Worksheet = values(0)
        Dim cache As CacheDelegate = DirectCast(values(1), CacheDelegate)

        Dim master As TALTANOR_WS.MasterData
        Try
            ' EndInvoke returns what GetMasterDataFromCache returned, and it rethrows any
            ' exception thrown there, such as a failure to open the file.
            master = cache.EndInvoke(ar)
            callback.BeginInvoke(master, sheet, AddressOf DummyCallback, callback)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        End Try
    End Sub

    Private Function GetMasterDataFromCache(ByVal name As String) As TALTANOR_WS.MasterData
        ' The open is outside the Try, so a missing or locked file reaches CacheMasterDataCallback
        ' through EndInvoke rather than the message below.
        Dim fStream As New IsolatedStorageFileStream(name, System.IO.FileMode.Open)
        Dim xmlSerializer As New XmlSerializer(GetType(TALTANOR_WS.MasterData))
        Try
            Return DirectCast(xmlSerializer.Deserialize(fStream), TALTANOR_WS.MasterData)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' A cache that fails to deserialize yields Nothing after its message, and
            ' CacheMasterDataCallback still passes that Nothing on to the callback.
            Return Nothing
        Finally
            fStream.Close()
        End Try
    End Function
End Class
