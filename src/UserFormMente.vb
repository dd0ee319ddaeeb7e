Imports System.Net.NetworkInformation

''' <summary>
''' Lists this computer's licence codes, one row a network adapter, as GetUsrCode compares them:
''' the adapter's type name and its physical address. It only reads.
''' </summary>
Public Class UserFormMente

    Private Sub UserFormMente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each adInfo As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            DataGridView1.Rows.Add(adInfo.NetworkInterfaceType.ToString, adInfo.GetPhysicalAddress().ToString)
        Next adInfo

        If English Then
            Me.Text = "Maintenance"
            Label1.Text = "License codes of this computer"
            DataGridView1.Columns(0).HeaderText = "User Code 1"
            DataGridView1.Columns(1).HeaderText = "User Code 2"
            btnClose.Text = "CLOSE"
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
