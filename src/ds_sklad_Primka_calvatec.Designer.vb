Partial Public Class ds_sklad_Primka_calvatec
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dt_sklad_PrimkaDataTable
        Inherits Global.System.Data.TypedTableBase(Of dt_sklad_PrimkaRow)
        
        Private columnps_id_pk As Global.System.Data.DataColumn
        
        Private columnps_pr_id_fk As Global.System.Data.DataColumn
        
        Private columnps_ar_id_fk As Global.System.Data.DataColumn
        
        Private columnps_ar_kolicina As Global.System.Data.DataColumn
        
        Private columnps_ar_cijena_vpc_osn As Global.System.Data.DataColumn
        
        Private columnps_ar_rabat As Global.System.Data.DataColumn
        
        Private columnps_ar_cijena_vpc As Global.System.Data.DataColumn
        
        Private columnps_ar_pdv_id_fk As Global.System.Data.DataColumn
        
        Private columnps_ar_cijena_mpc As Global.System.Data.DataColumn
        
        Private columnps_ar_zavisni_trosak_vpc As Global.System.Data.DataColumn
        
        Private columnps_tot_osnovica As Global.System.Data.DataColumn
        
        Private columnps_tot_pdv As Global.System.Data.DataColumn
        
        Private columnps_tot_ukupno As Global.System.Data.DataColumn
        
        Private columnps_old_vpc As Global.System.Data.DataColumn
        
        Private columnps_old_pdv_id_fk As Global.System.Data.DataColumn
        
        Private columnps_old_mpc As Global.System.Data.DataColumn
        
        Private columnps_calc_marza As Global.System.Data.DataColumn
        
        Private columnps_calc_vpc As Global.System.Data.DataColumn
        
        Private columnps_calc_pdv_id_fk As Global.System.Data.DataColumn
        
        Private columnps_calc_mpc As Global.System.Data.DataColumn
        
        Private columnps_zaduzenje_vpc As Global.System.Data.DataColumn
        
        Private columnps_zaduzenje_pdv As Global.System.Data.DataColumn
        
        Private columnps_zaduzenje_mpc As Global.System.Data.DataColumn
        
        Private columnar_sifra As Global.System.Data.DataColumn
        
        Private columnar_naziv As Global.System.Data.DataColumn
        
        Private columnar_jmj As Global.System.Data.DataColumn
        
        Private columnar_grupa_fk As Global.System.Data.DataColumn
        
        Private columnga_name As Global.System.Data.DataColumn
        
        Private columngpdv_name As Global.System.Data.DataColumn
        
        Private columngpdv_postotak As Global.System.Data.DataColumn
        
        Private columngpdv_calc_name As Global.System.Data.DataColumn
        
        Private columngpdv_calc_postotak As Global.System.Data.DataColumn
        
        Private columngpdv_old_name As Global.System.Data.DataColumn
        
        Private columngpdv_old_postotak As Global.System.Data.DataColumn
        
        Private columnps_pov_naknada As Global.System.Data.DataColumn
        
        Private columnps_tot_pov_naknada As Global.System.Data.DataColumn
        
        Private columnmarza_postotak As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_id_pkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_id_pk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_pr_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_pr_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_kolicinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_kolicina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_cijena_vpc_osnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_cijena_vpc_osn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_rabatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_rabat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_cijena_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_cijena_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_pdv_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_pdv_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_cijena_mpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_cijena_mpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_ar_zavisni_trosak_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_ar_zavisni_trosak_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_tot_osnovicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_tot_osnovica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_tot_pdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_tot_pdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_tot_ukupnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_tot_ukupno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_old_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_old_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_old_pdv_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_old_pdv_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_old_mpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_old_mpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_calc_marzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_calc_marza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_calc_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_calc_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_calc_pdv_id_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_calc_pdv_id_fk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_calc_mpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_calc_mpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_zaduzenje_vpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_zaduzenje_vpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_zaduzenje_pdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_zaduzenje_pdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_zaduzenje_mpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_zaduzenje_mpc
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
        Public ReadOnly Property ar_grupa_fkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnar_grupa_fk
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
        Public ReadOnly Property gpdv_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_postotakColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_postotak
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_calc_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_calc_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_calc_postotakColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_calc_postotak
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_old_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_old_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gpdv_old_postotakColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngpdv_old_postotak
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_pov_naknadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_pov_naknada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ps_tot_pov_naknadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnps_tot_pov_naknada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property marza_postotakColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmarza_postotak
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dt_sklad_PrimkaRow
            Get
                Return CType(Me.Rows(index),dt_sklad_PrimkaRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_PrimkaRowChanging As dt_sklad_PrimkaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_PrimkaRowChanged As dt_sklad_PrimkaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_PrimkaRowDeleting As dt_sklad_PrimkaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event dt_sklad_PrimkaRowDeleted As dt_sklad_PrimkaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Adddt_sklad_PrimkaRow(ByVal row As dt_sklad_PrimkaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Adddt_sklad_PrimkaRow( _
                    ByVal ps_id_pk As Integer,  _
                    ByVal ps_pr_id_fk As Integer,  _
                    ByVal ps_ar_id_fk As Integer,  _
                    ByVal ps_ar_kolicina As Decimal,  _
                    ByVal ps_ar_cijena_vpc_osn As Decimal,  _
                    ByVal ps_ar_rabat As Decimal,  _
                    ByVal ps_ar_cijena_vpc As Double,  _
                    ByVal ps_ar_pdv_id_fk As Integer,  _
                    ByVal ps_ar_cijena_mpc As Double,  _
                    ByVal ps_ar_zavisni_trosak_vpc As Double,  _
                    ByVal ps_tot_osnovica As Double,  _
                    ByVal ps_tot_pdv As Double,  _
                    ByVal ps_tot_ukupno As Double,  _
                    ByVal ps_old_vpc As Double,  _
                    ByVal ps_old_pdv_id_fk As Integer,  _
                    ByVal ps_old_mpc As Double,  _
                    ByVal ps_calc_marza As Decimal,  _
                    ByVal ps_calc_vpc As Decimal,  _
                    ByVal ps_calc_pdv_id_fk As Integer,  _
                    ByVal ps_calc_mpc As Decimal,  _
                    ByVal ps_zaduzenje_vpc As Decimal,  _
                    ByVal ps_zaduzenje_pdv As Decimal,  _
                    ByVal ps_zaduzenje_mpc As Decimal,  _
                    ByVal ar_sifra As String,  _
                    ByVal ar_naziv As String,  _
                    ByVal ar_jmj As String,  _
                    ByVal ar_grupa_fk As Integer,  _
                    ByVal ga_name As String,  _
                    ByVal gpdv_name As String,  _
                    ByVal gpdv_postotak As Decimal,  _
                    ByVal gpdv_calc_name As String,  _
                    ByVal gpdv_calc_postotak As Decimal,  _
                    ByVal gpdv_old_name As String,  _
                    ByVal gpdv_old_postotak As Decimal,  _
                    ByVal ps_pov_naknada As Double,  _
                    ByVal ps_tot_pov_naknada As Double,  _
                    ByVal marza_postotak As Double) As dt_sklad_PrimkaRow
            Dim rowdt_sklad_PrimkaRow As dt_sklad_PrimkaRow = CType(Me.NewRow,dt_sklad_PrimkaRow)
            Dim columnValuesArray() As Object = New Object() {ps_id_pk, ps_pr_id_fk, ps_ar_id_fk, ps_ar_kolicina, ps_ar_cijena_vpc_osn, ps_ar_rabat, ps_ar_cijena_vpc, ps_ar_pdv_id_fk, ps_ar_cijena_mpc, ps_ar_zavisni_trosak_vpc, ps_tot_osnovica, ps_tot_pdv, ps_tot_ukupno, ps_old_vpc, ps_old_pdv_id_fk, ps_old_mpc, ps_calc_marza, ps_calc_vpc, ps_calc_pdv_id_fk, ps_calc_mpc, ps_zaduzenje_vpc, ps_zaduzenje_pdv, ps_zaduzenje_mpc, ar_sifra, ar_naziv, ar_jmj, ar_grupa_fk, ga_name, gpdv_name, gpdv_postotak, gpdv_calc_name, gpdv_calc_postotak, gpdv_old_name, gpdv_old_postotak, ps_pov_naknada, ps_tot_pov_naknada, marza_postotak}
            rowdt_sklad_PrimkaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdt_sklad_PrimkaRow)
            Return rowdt_sklad_PrimkaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dt_sklad_PrimkaDataTable = CType(MyBase.Clone,dt_sklad_PrimkaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dt_sklad_PrimkaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnps_id_pk = MyBase.Columns("ps_id_pk")
            Me.columnps_pr_id_fk = MyBase.Columns("ps_pr_id_fk")
            Me.columnps_ar_id_fk = MyBase.Columns("ps_ar_id_fk")
            Me.columnps_ar_kolicina = MyBase.Columns("ps_ar_kolicina")
            Me.columnps_ar_cijena_vpc_osn = MyBase.Columns("ps_ar_cijena_vpc_osn")
            Me.columnps_ar_rabat = MyBase.Columns("ps_ar_rabat")
            Me.columnps_ar_cijena_vpc = MyBase.Columns("ps_ar_cijena_vpc")
            Me.columnps_ar_pdv_id_fk = MyBase.Columns("ps_ar_pdv_id_fk")
            Me.columnps_ar_cijena_mpc = MyBase.Columns("ps_ar_cijena_mpc")
            Me.columnps_ar_zavisni_trosak_vpc = MyBase.Columns("ps_ar_zavisni_trosak_vpc")
            Me.columnps_tot_osnovica = MyBase.Columns("ps_tot_osnovica")
            Me.columnps_tot_pdv = MyBase.Columns("ps_tot_pdv")
            Me.columnps_tot_ukupno = MyBase.Columns("ps_tot_ukupno")
            Me.columnps_old_vpc = MyBase.Columns("ps_old_vpc")
            Me.columnps_old_pdv_id_fk = MyBase.Columns("ps_old_pdv_id_fk")
            Me.columnps_old_mpc = MyBase.Columns("ps_old_mpc")
            Me.columnps_calc_marza = MyBase.Columns("ps_calc_marza")
            Me.columnps_calc_vpc = MyBase.Columns("ps_calc_vpc")
            Me.columnps_calc_pdv_id_fk = MyBase.Columns("ps_calc_pdv_id_fk")
            Me.columnps_calc_mpc = MyBase.Columns("ps_calc_mpc")
            Me.columnps_zaduzenje_vpc = MyBase.Columns("ps_zaduzenje_vpc")
            Me.columnps_zaduzenje_pdv = MyBase.Columns("ps_zaduzenje_pdv")
            Me.columnps_zaduzenje_mpc = MyBase.Columns("ps_zaduzenje_mpc")
            Me.columnar_sifra = MyBase.Columns("ar_sifra")
            Me.columnar_naziv = MyBase.Columns("ar_naziv")
            Me.columnar_jmj = MyBase.Columns("ar_jmj")
            Me.columnar_grupa_fk = MyBase.Columns("ar_grupa_fk")
            Me.columnga_name = MyBase.Columns("ga_name")
            Me.columngpdv_name = MyBase.Columns("gpdv_name")
            Me.columngpdv_postotak = MyBase.Columns("gpdv_postotak")
            Me.columngpdv_calc_name = MyBase.Columns("gpdv_calc_name")
            Me.columngpdv_calc_postotak = MyBase.Columns("gpdv_calc_postotak")
            Me.columngpdv_old_name = MyBase.Columns("gpdv_old_name")
            Me.columngpdv_old_postotak = MyBase.Columns("gpdv_old_postotak")
            Me.columnps_pov_naknada = MyBase.Columns("ps_pov_naknada")
            Me.columnps_tot_pov_naknada = MyBase.Columns("ps_tot_pov_naknada")
            Me.columnmarza_postotak = MyBase.Columns("marza_postotak")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnps_id_pk = New Global.System.Data.DataColumn("ps_id_pk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_id_pk)
            Me.columnps_pr_id_fk = New Global.System.Data.DataColumn("ps_pr_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_pr_id_fk)
            Me.columnps_ar_id_fk = New Global.System.Data.DataColumn("ps_ar_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_id_fk)
            Me.columnps_ar_kolicina = New Global.System.Data.DataColumn("ps_ar_kolicina", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_kolicina)
            Me.columnps_ar_cijena_vpc_osn = New Global.System.Data.DataColumn("ps_ar_cijena_vpc_osn", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_cijena_vpc_osn)
            Me.columnps_ar_rabat = New Global.System.Data.DataColumn("ps_ar_rabat", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_rabat)
            Me.columnps_ar_cijena_vpc = New Global.System.Data.DataColumn("ps_ar_cijena_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_cijena_vpc)
            Me.columnps_ar_pdv_id_fk = New Global.System.Data.DataColumn("ps_ar_pdv_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_pdv_id_fk)
            Me.columnps_ar_cijena_mpc = New Global.System.Data.DataColumn("ps_ar_cijena_mpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_cijena_mpc)
            Me.columnps_ar_zavisni_trosak_vpc = New Global.System.Data.DataColumn("ps_ar_zavisni_trosak_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_ar_zavisni_trosak_vpc)
            Me.columnps_tot_osnovica = New Global.System.Data.DataColumn("ps_tot_osnovica", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_tot_osnovica)
            Me.columnps_tot_pdv = New Global.System.Data.DataColumn("ps_tot_pdv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_tot_pdv)
            Me.columnps_tot_ukupno = New Global.System.Data.DataColumn("ps_tot_ukupno", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_tot_ukupno)
            Me.columnps_old_vpc = New Global.System.Data.DataColumn("ps_old_vpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_old_vpc)
            Me.columnps_old_pdv_id_fk = New Global.System.Data.DataColumn("ps_old_pdv_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_old_pdv_id_fk)
            Me.columnps_old_mpc = New Global.System.Data.DataColumn("ps_old_mpc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_old_mpc)
            Me.columnps_calc_marza = New Global.System.Data.DataColumn("ps_calc_marza", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_calc_marza)
            Me.columnps_calc_vpc = New Global.System.Data.DataColumn("ps_calc_vpc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_calc_vpc)
            Me.columnps_calc_pdv_id_fk = New Global.System.Data.DataColumn("ps_calc_pdv_id_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_calc_pdv_id_fk)
            Me.columnps_calc_mpc = New Global.System.Data.DataColumn("ps_calc_mpc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_calc_mpc)
            Me.columnps_zaduzenje_vpc = New Global.System.Data.DataColumn("ps_zaduzenje_vpc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_zaduzenje_vpc)
            Me.columnps_zaduzenje_pdv = New Global.System.Data.DataColumn("ps_zaduzenje_pdv", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_zaduzenje_pdv)
            Me.columnps_zaduzenje_mpc = New Global.System.Data.DataColumn("ps_zaduzenje_mpc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_zaduzenje_mpc)
            Me.columnar_sifra = New Global.System.Data.DataColumn("ar_sifra", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar_sifra)
            Me.columnar_naziv = New Global.System.Data.DataColumn("ar_naziv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar_naziv)
            Me.columnar_jmj = New Global.System.Data.DataColumn("ar_jmj", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar_jmj)
            Me.columnar_grupa_fk = New Global.System.Data.DataColumn("ar_grupa_fk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnar_grupa_fk)
            Me.columnga_name = New Global.System.Data.DataColumn("ga_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnga_name)
            Me.columngpdv_name = New Global.System.Data.DataColumn("gpdv_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_name)
            Me.columngpdv_postotak = New Global.System.Data.DataColumn("gpdv_postotak", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_postotak)
            Me.columngpdv_calc_name = New Global.System.Data.DataColumn("gpdv_calc_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_calc_name)
            Me.columngpdv_calc_postotak = New Global.System.Data.DataColumn("gpdv_calc_postotak", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_calc_postotak)
            Me.columngpdv_old_name = New Global.System.Data.DataColumn("gpdv_old_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_old_name)
            Me.columngpdv_old_postotak = New Global.System.Data.DataColumn("gpdv_old_postotak", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngpdv_old_postotak)
            Me.columnps_pov_naknada = New Global.System.Data.DataColumn("ps_pov_naknada", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_pov_naknada)
            Me.columnps_tot_pov_naknada = New Global.System.Data.DataColumn("ps_tot_pov_naknada", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnps_tot_pov_naknada)
            Me.columnmarza_postotak = New Global.System.Data.DataColumn("marza_postotak", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmarza_postotak)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newdt_sklad_PrimkaRow() As dt_sklad_PrimkaRow
            Return CType(Me.NewRow,dt_sklad_PrimkaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dt_sklad_PrimkaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dt_sklad_PrimkaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dt_sklad_PrimkaRowChanged(Me, New dt_sklad_PrimkaRowChangeEvent(CType(e.Row,dt_sklad_PrimkaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dt_sklad_PrimkaRowChanging(Me, New dt_sklad_PrimkaRowChangeEvent(CType(e.Row,dt_sklad_PrimkaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dt_sklad_PrimkaRowDeleted(Me, New dt_sklad_PrimkaRowChangeEvent(CType(e.Row,dt_sklad_PrimkaRow), e.Action))
        End Sub
        
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub dt_sklad_PrimkaRowChangeEventHandler(ByVal sender As Object, ByVal e As dt_sklad_PrimkaRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class dt_sklad_PrimkaRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dt_sklad_PrimkaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As dt_sklad_PrimkaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As dt_sklad_PrimkaRow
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
