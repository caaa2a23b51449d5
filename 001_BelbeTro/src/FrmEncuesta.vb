' Shows one survey question with four answers on a kiosk and records which answer is tapped. The
' caller fills the public strings before the form loads, and Load copies the question and answer
' texts into the labels. Each button passes its digit to Action. Action inserts a row into
' SurveyStats with the kiosk, store and survey ids plus that digit, then switches to the thanks
' view. Both timers hand control back to Form1.VerOfertas.
Imports System.Data.SqlClient

Public Class FrmEncuesta

    ''' <summary>
    ''' Load reads these only once, so they must be set before the form is shown; later changes do
    ''' not reach the labels.
    ''' </summary>
    Public sKioscoID, sStoreID, sQuestion, sQuestID, sBt01, sBt02, sBt03, sBt04 As String

    Private Sub BT2_Click(sender As Object, e As EventArgs) Handles BT2.Click
        Call Action("2")
    End Sub

    Private Sub BT3_Click(sender As Object, e As EventArgs) Handles BT3.Click
        Call Action("3")
    End Sub

    Private Sub BT4_Click(sender As Object, e As EventArgs) Handles BT4.Click
        Call Action("4")

    End Sub

    Private Sub lblQuestion_Click(sender As Object, e As EventArgs) Handles lblQuestion.Click

    End Sub

    Private Sub BT1_Click(sender As Object, e As EventArgs) Handles BT1.Click
        Call Action("1")
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Form1.VerOfertas()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Form1.VerOfertas()
    End Sub

    Private Sub FrmEncuesta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BT1.FlatAppearance.BorderSize = 0
        BT1.BackColor = Color.Transparent
        BT2.FlatAppearance.BorderSize = 0
        BT2.BackColor = Color.Transparent
        BT3.FlatAppearance.BorderSize = 0
        BT3.BackColor = Color.Transparent
        BT4.FlatAppearance.BorderSize = 0
        BT4.BackColor = Color.Transparent

        lblQuestion.Text = sQuestion
        lbl01.Text = sBt01
        lbl02.Text = sBt02
        lbl03.Text = sBt03
        lbl04.Text = sBt04
    End Sub


    Private Sub Action(ByVal actionID As String)
        Try
            ' A new connection is made only when the shared one is closed, so an already open
            ' connection is reused as it is.
            If ConnSQL.State = ConnectionState.Closed Then
                ConnSQL = New SqlConnection(ConnectionString)
                ConnSQL.Open()
            End If

            SQLCmd2 = New SqlCommand("Insert into Verifica.dbo.SurveyStats (KioscoID, StoreID, SurveyID, ActionID) values (@KioscoID, @StoreID, @SurveyID, @ActionID)", ConnSQL)
            ' Nothing values become empty strings, so the insert never receives a null parameter.
            SQLCmd2.Parameters.AddWithValue("@KioscoID", If(sKioscoID, ""))
            SQLCmd2.Parameters.AddWithValue("@StoreID", If(sStoreID, ""))
            SQLCmd2.Parameters.AddWithValue("@SurveyID", If(sQuestID, ""))
            SQLCmd2.Parameters.AddWithValue("@ActionID", If(actionID, ""))
            SQLAdap = New SqlDataAdapter(SQLCmd2)
            Dim cb As New SqlCommandBuilder(SQLAdap)

            Dim dtb As New DataTable
            dtb.Locale = System.Globalization.CultureInfo.InvariantCulture
            ' Fill runs the INSERT, and since it returns no rows, dtb stays empty.
            SQLAdap.Fill(dtb)

            ConnSQL.Close()
            thanks()
        Catch ex As Exception
            ConnSQL.Dispose()
            Exit Sub
        End Try

    End Sub

    Private Sub thanks()
        ' Timer1 now leads back to the offers and Timer2 is stopped, so only one timer can fire
        ' VerOfertas after an answer.
        Timer1.Enabled = True
        Timer2.Enabled = False
        BT1.Visible = False
        BT2.Visible = False
        BT3.Visible = False
        BT4.Visible = False
        lbl01.Visible = False
        lbl02.Visible = False
        lbl03.Visible = False
        lbl04.Visible = False
        lblThanks.Visible = True
    End Sub
 
End Class
