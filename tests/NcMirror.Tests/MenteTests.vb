Imports System.Net.NetworkInformation

''' <summary>The maintenance window lists the codes GetUsrCode compares.</summary>
Public Class MenteTests

    <Fact>
    Public Sub TheMaintenanceWindowListsThisMachinesAdapterCodes()
        Using fm As New UserFormMente
            fm.Show()
            Dim adapters As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
            ' One grid row for each adapter, in the order GetAllNetworkInterfaces gives them, so
            ' row 0 matches adapters(0).
            Assert.Equal(adapters.Length, fm.DataGridView1.Rows.Count)
            Assert.Equal({adapters(0).NetworkInterfaceType.ToString, adapters(0).GetPhysicalAddress().ToString},
                         {fm.DataGridView1.Item(0, 0).Value, fm.DataGridView1.Item(1, 0).Value})
            ' The type name and physical address pair shown in the grid is one that GetUsrCode
            ' accepts for this machine.
            Assert.True(GetUsrCode(fm.DataGridView1.Item(0, 0).Value, fm.DataGridView1.Item(1, 0).Value))
        End Using
    End Sub
End Class
