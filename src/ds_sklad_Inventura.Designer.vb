Partial Public Class ds_sklad_Inventura
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dt_sklad_InventuraDataTable
        Inherits Global.System.Data.TypedTableBase(Of dt_sklad_InventuraRow)
        
        Private columnis_id_pk As Global.System.Data.DataColumn
        
        Private columnis_iz_id_fk As Global.System.Data.DataColumn
        
        Private columnis_ar_id_fk As Global.System.Data.DataColumn
        
        Private columnar_sifra As Global.System.Data.DataColumn
        
        Private columnar_naziv As Global.System.Data.DataColumn
        
        Private columnar_jmj As Global.System.Data.DataColumn
        
        Private columnga_name As Global.System.Data.DataColumn
        
        Private columnis_kol_blagajna As Global.System.Data.DataColumn
        
        Private columnis_kol_zatecena As Global.System.Data.DataColumn
        
        Private columnis_kol_razlika As Global.System.Data.DataColumn
        
        Private columnis_pros_nab_vpc As Global.System.Data.DataColumn
        
        Private columnis_vpc As Global.System.Data.DataColumn
        
        Private columnis_pdv_id_fk As Global.System.Data.DataColumn
        
        Private columngpdv_name As Global.System.Data.DataColumn
        
        Private columnis_mpc As Global.System.Data.DataColumn
        
        Private columnis_tot_pros_nab_vpc As Global.System.Data.DataColumn
        
        Private columnis_tot_osnovica As Global.System.Data.DataColumn
        
        Private columnis_tot_pdv As Global.System.Data.DataColumn
        
        Private columnis_tot_ukupno As Global.System.Data.DataColumn
        
        Private columnis_pov_naknada As Global.System.Data.DataColumn
        
        Private columnis_tot_pov_naknada As Global.System.Data.DataColumn
        
        Private columnis_zat_osnovica As Global.System.Data.DataColumn
        
        Private columnis_zat_pdv As Global.System.Data.DataColumn
        
        Private columnis_zat_ukupno As Global.System.Data.DataColumn
        
        Private columnis_zat_pov_naknada As Global.System.Data.DataColumn
        
        Private columnis_zat_tot_pros_nab_vpc As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_id_pkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_id_pk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_iz_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_iz_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_ar_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_ar_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ar_sifraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnar_sifra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ar_nazivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnar_naziv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ar_jmjColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnar_jmj
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ga_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnga_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_kol_blagajnaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_kol_blagajna
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_kol_zatecenaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_kol_zatecena
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_kol_razlikaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_kol_razlika
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_pros_nab_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_pros_nab_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_pdv_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_pdv_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_mpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_mpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_tot_pros_nab_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_tot_pros_nab_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_tot_osnovicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_tot_osnovica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_tot_pdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_tot_pdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_tot_ukupnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_tot_ukupno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_pov_naknadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_pov_naknada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_tot_pov_naknadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_tot_pov_naknada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_zat_osnovicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_zat_osnovica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_zat_pdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_zat_pdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_zat_ukupnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_zat_ukupno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_zat_pov_naknadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_zat_pov_naknada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property is_zat_tot_pros_nab_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_zat_tot_pros_nab_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dt_sklad_InventuraRow
            Get
                Return CType(Me.Rows(index),dt_sklad_InventuraRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_InventuraRowChanging As dt_sklad_InventuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_InventuraRowChanged As dt_sklad_InventuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_InventuraRowDeleting As dt_sklad_InventuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_InventuraRowDeleted As dt_sklad_InventuraRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Adddt_sklad_InventuraRow(ByVal row As dt_sklad_InventuraRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Adddt_sklad_InventuraRow( _
                    ByVal is_id_pk As Integer,  _
                    ByVal is_iz_id_fk As Integer,  _
                    ByVal is_ar_id_fk As Integer,  _
                    ByVal ar_sifra As String,  _
                    ByVal ar_naziv As String,  _
                    ByVal ar_jmj As String,  _
                    ByVal ga_name As Integer,  _
                    ByVal is_kol_blagajna As Double,  _
                    ByVal is_kol_zatecena As Double,  _
                    ByVal is_kol_razlika As Double,  _
                    ByVal is_pros_nab_vpc As Double,  _
                    ByVal is_vpc As Double,  _
                    ByVal is_pdv_id_fk As Integer,  _
                    ByVal gpdv_name As String,  _
                    ByVal is_mpc As Double,  _
                    ByVal is_tot_pros_nab_vpc As Double,  _
                    ByVal is_tot_osnovica As Double,  _
                    ByVal is_tot_pdv As Double,  _
                    ByVal is_tot_ukupno As Double,  _
                    ByVal is_pov_naknada As Double,  _
                    ByVal is_tot_pov_naknada As Double,  _
                    ByVal is_zat_osnovica As Double,  _
                    ByVal is_zat_pdv As Double,  _
                    ByVal is_zat_ukupno As Double,  _
                    ByVal is_zat_pov_naknada As Double,  _
                    ByVal is_zat_tot_pros_nab_vpc As Double) As dt_sklad_InventuraRow
            Dim rowdt_sklad_InventuraRow As dt_sklad_InventuraRow = CType(Me.NewRow,dt_sklad_InventuraRow)
            Dim columnValuesArray() As Object = New Object() {is_id_pk, is_iz_id_fk, is_ar_id_fk, ar_sifra, ar_naziv, ar_jmj, ga_name, is_kol_blagajna, is_kol_zatecena, is_kol_razlika, is_pros_nab_vpc, is_vpc, is_pdv_id_fk, gpdv_name, is_mpc, is_tot_pros_nab_vpc, is_tot_osnovica, is_tot_pdv, is_tot_ukupno, is_pov_naknada, is_tot_pov_naknada, is_zat_osnovica, is_zat_pdv, is_zat_ukupno, is_zat_pov_naknada, is_zat_tot_pros_nab_vpc}
            rowdt_sklad_InventuraRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdt_sklad_InventuraRow)
            Return rowdt_sklad_InventuraRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dt_sklad_InventuraDataTable = CType(MyBase.Clone,dt_sklad_InventuraDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dt_sklad_InventuraDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnis_id_pk = MyBase.Columns("is_id_pk")
            Me.columnis_iz_id_fk = MyBase.Columns("is_iz_id_fk")
            Me.columnis_ar_id_fk = MyBase.Columns("is_ar_id_fk")
            Me.columnar_sifra = MyBase.Columns("ar_sifra")
            Me.columnar_naziv = MyBase.Columns("ar_naziv")
            Me.columnar_jmj = MyBase.Columns("ar_jmj")
            Me.columnga_name = MyBase.Columns("ga_name")
            Me.columnis_kol_blagajna = MyBase.Columns("is_kol_blagajna")
            Me.columnis_kol_zatecena = MyBase.Columns("is_kol_zatecena")
            Me.columnis_kol_razlika = MyBase.Columns("is_kol_razlika")
            Me.columnis_pros_nab_vpc = MyBase.Columns("is_pros_nab_vpc")
            Me.columnis_vpc = MyBase.Columns("is_vpc")
            Me.columnis_pdv_id_fk = MyBase.Columns("is_pdv_id_fk")
            Me.columngpdv_name = MyBase.Columns("gpdv_name")
            Me.columnis_mpc = MyBase.Columns("is_mpc")
            Me.columnis_tot_pros_nab_vpc = MyBase.Columns("is_tot_pros_nab_vpc")
            Me.columnis_tot_osnovica = MyBase.Columns("is_tot_osnovica")
            Me.columnis_tot_pdv = MyBase.Columns("is_tot_pdv")
            Me.columnis_tot_ukupno = MyBase.Columns("is_tot_ukupno")
            Me.columnis_pov_naknada = MyBase.Columns("is_pov_naknada")
            Me.columnis_tot_pov_naknada = MyBase.Columns("is_tot_pov_naknada")
            Me.columnis_zat_osnovica = MyBase.Columns("is_zat_osnovica")
            Me.columnis_zat_pdv = MyBase.Columns("is_zat_pdv")
            Me.columnis_zat_ukupno = MyBase.Columns("is_zat_ukupno")
            Me.columnis_zat_pov_naknada = MyBase.Columns("is_zat_pov_naknada")
            Me.columnis_zat_tot_pros_nab_vpc = MyBase.Columns("is_zat_tot_pros_nab_vpc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnis_id_pk = New Global.System.Data.DataColumn("is_id_pk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_id_pk)
            Me.columnis_iz_id_fk = New Global.System.Data.DataColumn("is_iz_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_iz_id_fk)
            Me.columnis_ar_id_fk = New Global.System.Data.DataColumn("is_ar_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_ar_id_fk)
            Me.columnar_sifra = New Global.System.Data.DataColumn("ar_sifra", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar_sifra)
            Me.columnar_naziv = New Global.System.Data.DataColumn("ar_naziv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar_naziv)
            Me.columnar_jmj = New Global.System.Data.DataColumn("ar_jmj", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar_jmj)
            Me.columnga_name = New Global.System.Data.DataColumn("ga_name", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnga_name)
            Me.columnis_kol_blagajna = New Global.System.Data.DataColumn("is_kol_blagajna", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_kol_blagajna)
            Me.columnis_kol_zatecena = New Global.System.Data.DataColumn("is_kol_zatecena", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_kol_zatecena)
            Me.columnis_kol_razlika = New Global.System.Data.DataColumn("is_kol_razlika", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_kol_razlika)
            Me.columnis_pros_nab_vpc = New Global.System.Data.DataColumn("is_pros_nab_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_pros_nab_vpc)
            Me.columnis_vpc = New Global.System.Data.DataColumn("is_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_vpc)
            Me.columnis_pdv_id_fk = New Global.System.Data.DataColumn("is_pdv_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_pdv_id_fk)
            Me.columngpdv_name = New Global.System.Data.DataColumn("gpdv_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_name)
            Me.columnis_mpc = New Global.System.Data.DataColumn("is_mpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_mpc)
            Me.columnis_tot_pros_nab_vpc = New Global.System.Data.DataColumn("is_tot_pros_nab_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_tot_pros_nab_vpc)
            Me.columnis_tot_osnovica = New Global.System.Data.DataColumn("is_tot_osnovica", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_tot_osnovica)
            Me.columnis_tot_pdv = New Global.System.Data.DataColumn("is_tot_pdv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_tot_pdv)
            Me.columnis_tot_ukupno = New Global.System.Data.DataColumn("is_tot_ukupno", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_tot_ukupno)
            Me.columnis_pov_naknada = New Global.System.Data.DataColumn("is_pov_naknada", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_pov_naknada)
            Me.columnis_tot_pov_naknada = New Global.System.Data.DataColumn("is_tot_pov_naknada", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_tot_pov_naknada)
            Me.columnis_zat_osnovica = New Global.System.Data.DataColumn("is_zat_osnovica", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_zat_osnovica)
            Me.columnis_zat_pdv = New Global.System.Data.DataColumn("is_zat_pdv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_zat_pdv)
            Me.columnis_zat_ukupno = New Global.System.Data.DataColumn("is_zat_ukupno", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_zat_ukupno)
            Me.columnis_zat_pov_naknada = New Global.System.Data.DataColumn("is_zat_pov_naknada", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_zat_pov_naknada)
            Me.columnis_zat_tot_pros_nab_vpc = New Global.System.Data.DataColumn("is_zat_tot_pros_nab_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_zat_tot_pros_nab_vpc)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newdt_sklad_InventuraRow() As dt_sklad_InventuraRow
            Return CType(Me.NewRow,dt_sklad_InventuraRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dt_sklad_InventuraRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dt_sklad_InventuraRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dt_sklad_InventuraRowChanged(Me, New dt_sklad_InventuraRowChangeEvent(CType(e.Row,dt_sklad_InventuraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dt_sklad_InventuraRowChanging(Me, New dt_sklad_InventuraRowChangeEvent(CType(e.Row,dt_sklad_InventuraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dt_sklad_InventuraRowDeleted(Me, New dt_sklad_InventuraRowChangeEvent(CType(e.Row,dt_sklad_InventuraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dt_sklad_InventuraRowDeleting(Me, New dt_sklad_InventuraRowChangeEvent(CType(e.Row,dt_sklad_InventuraRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removedt_sklad_InventuraRow(ByVal row As dt_sklad_InventuraRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dt_sklad_InventuraRowChangeEventHandler(ByVal sender As Object, ByVal e As dt_sklad_InventuraRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dt_sklad_InventuraRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dt_sklad_InventuraRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dt_sklad_InventuraRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dt_sklad_InventuraRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
