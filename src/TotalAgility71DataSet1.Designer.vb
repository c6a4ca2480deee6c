'''<summary>
'''Typed data set of the product's database, holding the BUSINESS_PROCESS table that
'''TotalAgility71DataSet1TableAdapters.BUSINESS_PROCESSTableAdapter fills and updates.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class TotalAgility71DataSet1
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "TotalAgility71DataSet1"
        Me.Tables.Add(New BUSINESS_PROCESSDataTable())
    End Sub

    Partial Public Class BUSINESS_PROCESSDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("BUSINESS_PROCESS")
            Me.Columns.Add("PROCESS_ID", GetType(Byte()))
            Me.Columns.Add("VERSION", GetType(Decimal))
            Me.Columns.Add("CREATION_DATE", GetType(Date))
            Me.Columns.Add("CREATOR", GetType(Byte()))
            Me.Columns.Add("PROCESS_NAME", GetType(String))
            Me.Columns.Add("PROCESS_TYPE", GetType(Short))
        End Sub
    End Class
End Class
