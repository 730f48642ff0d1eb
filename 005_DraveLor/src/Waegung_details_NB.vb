''' <summary>
''' A form that records the project passed to its constructor and, when it loads, fills its date,
''' time and number fields with starting values.
''' </summary>
Public Class Waegung_details_NB
#Region "init"
    Private m_Project As Drasania_Connect.Project
#End Region

#Region "New"
    Public Sub New(ByVal iproject As Drasania_Connect.Project)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_Project = iproject
    End Sub
#End Region

#Region "SetStartValues"
    Private Sub SetStartValues()


        Try
            ' Day and month are not zero-padded, so day 5 of month 3 shows as "5.3." followed by
            ' the year.
            m_Date.Text = Today.Day.ToString & "." & Today.Month.ToString & "." & Today.Year.ToString
            ' Hour is not zero-padded, so 9:05 is shown as "9:05".
            m_time.Text = Now.Hour.ToString & ":" & Now.Minute.ToString("00")
            ' The integer 0 is converted to the text "0".
            m_wiegescheinnummer.Text = 0
        Catch
        End Try

    End Sub
#End Region

#Region "Load"

    Private Sub Waegung_details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Values are set on Load, so they reflect when the form is shown, not when it was
        ' constructed.
        Me.SetStartValues()
    End Sub
#End Region

End Class
