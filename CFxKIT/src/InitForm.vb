' Drives setup: confirming and rebuilding the local database, then picking an employee.
' cmdInit_Click runs RDAInitDB, RDAPullDB and CreateStateTable in that order, then binds the
' distinct posts to lstPost and reveals it. Choosing a post loads that post's employees into
' lstName, and choosing a name reveals cmdSet. cmdSet_Click runs ReplDb, stores the chosen
' EmployeeID through StatusManager and closes the form whatever the outcome. The InitPost and
' InitName flags keep the selection handlers idle until the list they depend on has been bound.
Imports System.Data.SqlServerCe

Partial Public Class InitForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays False until lstPost is bound, so selection changes raised during binding are ignored.
    ''' </summary>
    Dim InitPost As Boolean = False
    ''' <summary>
    ''' Becomes True after the first names binding, so cmdSet is revealed only by later name
    ''' selections.
    ''' </summary>
    Dim InitName As Boolean = False

    Public Sub New()
        MyBase.New()

        'Windows フォーム デザイナでの操作に必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    Private Sub cmdSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSet.Click
        Try
            ProgressBar2.Show()
            ProgressBar2.Value = 1
            Dim db As New SQLCEData()

            ' If replication throws, SetEmployee is skipped and the Finally block still closes the
            ' form.
            db.ReplDb()

            ProgressBar2.Value = 2
            Dim st As New StatusManager()

            ' SelectedValue holds the EmployeeID because lstName's ValueMember was set to that
            ' column.
            st.SetEmployee(CInt(lstName.SelectedValue))
            ProgressBar2.Value = 3
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Close()
        End Try
    End Sub

    Private Sub lstPost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPost.SelectedIndexChanged
        If InitPost Then
            Try

                Dim em As New EmployeeManager
                Dim dt As DataTable = em.GetEmployeeList(lstPost.Text)

                lstName.DisplayMember = "Name"
                lstName.ValueMember = "EmployeeID"
                lstName.DataSource = dt
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
            ' Runs even when loading failed, so the names list is shown empty or unchanged.
            InitName = True
            lstName.Visible = True
            lblName.Visible = True
        End If

    End Sub

    Private Sub lstName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstName.SelectedIndexChanged
        If InitName Then
            cmdSet.Visible = True
        End If
    End Sub

    Private Sub cmdInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInit.Click
        ' Cancel (Button2) is the default button, so the destructive rebuild needs an explicit OK.
        Dim res As DialogResult = MessageBox.Show("同期していないデータは全て失われます", _
                                                   "確認", _
                                                   MessageBoxButtons.OKCancel, _
                                                   MessageBoxIcon.Asterisk, _
                                                   MessageBoxDefaultButton.Button2)
        If res = DialogResult.OK Then
            ProgressBar1.Value = 0
            ProgressBar1.Show()
            Dim db As New SQLCEData()
            Dim st As New StatusManager()
            Try
                ProgressBar1.Value = 1
                db.RDAInitDB()
                ProgressBar1.Value = 2
                db.RDAPullDB()
                ProgressBar1.Value = 3
                st.CreateStateTable()
                ProgressBar1.Value = 4
                ProgressBar1.Hide()

                Dim dt As DataTable
                Dim em As New EmployeeManager
                dt = em.GetPostList
                lstPost.DisplayMember = "Post"
                lstPost.ValueMember = "Post"
                lstPost.DataSource = dt
                InitPost = True
                ' Binding selects the first post without an event the handler sees, so its names
                ' are loaded here.
                lstPost_SelectedIndexChanged(lstPost, EventArgs.Empty)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
                ' Any failed step closes the form before the post list is shown.
                Close()
                Return
            End Try
            ' Runs only when every step succeeded.
            ShowSelectEmployee()
        End If
    End Sub

    ''' <summary>
    ''' Hiding cmdInit stops the rebuild from being started again from this form.
    ''' </summary>
    Private Sub ShowSelectEmployee()
        cmdInit.Visible = False
        Label1.Visible = True
        lblPost.Visible = True
        lstPost.Visible = True
    End Sub
End Class
