Imports System.Data.SqlClient
''' <summary>
''' What every screen shares: the session's values, the one SqlConnection and the SQL objects
''' the screens fill in turn, and the way a screen is shown inside MDIParent1.
''' </summary>
Module GeneralModule
    Public strsql As String
    Public command As SqlCommand
    Public adapter As New SqlDataAdapter
    Public ds As New DataSet

    'set at login
    Public userid, userrights, shopno, shopname, areaid, cityid, countryid, itemtablename As String
    Public dealercap, CapPerentage As Double
    'set when a member is found or enrolled
    Public membername, memberid, membertelephone, tierstatus, nooftraining As String
    Public TransNo, displaylang As String

    Private connection As SqlConnection

    Public Function GetConnection() As SqlConnection
        If connection Is Nothing Then connection = New SqlConnection(My.Settings.ValdalorConnectionString)
        If connection.State = ConnectionState.Closed Then connection.Open()
        Return connection
    End Function

    Public Sub Show_Form(ByVal frm As Form)
        frm.MdiParent = MDIParent1
        frm.Show()
    End Sub

    Public ReadOnly Property FirstPage() As Form
        Get
            Return frmLogin
        End Get
    End Property
End Module
