Option Strict Off
Option Explicit On

Partial Public Class ds_sklad_Primka
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dt_sklad_PrimkaRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_cijena_vpc_osn() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_cijena_vpc_osnColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_cijena_vpc_osn' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_cijena_vpc_osnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_rabat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_rabatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_rabat' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_rabatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_cijena_vpc() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_cijena_vpcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_cijena_vpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_cijena_vpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_pdv_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_pdv_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_pdv_id_fk' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_pdv_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_cijena_mpc() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_cijena_mpcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_cijena_mpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_cijena_mpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_zavisni_trosak_vpc() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_zavisni_trosak_vpcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_zavisni_trosak_vpc' in table 'dt_sklad_Primka' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_zavisni_trosak_vpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_tot_osnovica() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_tot_osnovicaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_tot_osnovica' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_tot_osnovicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_tot_pdv() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_tot_pdvColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_tot_pdv' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_tot_pdvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_tot_ukupno() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_tot_ukupnoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_tot_ukupno' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_tot_ukupnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_old_vpc() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_old_vpcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_old_vpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_old_vpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_old_pdv_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_old_pdv_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_old_pdv_id_fk' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_old_pdv_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_old_mpc() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_old_mpcColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_old_mpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_old_mpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_calc_vpc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_calc_vpcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_calc_vpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_calc_vpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_calc_pdv_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_calc_pdv_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_calc_pdv_id_fk' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_calc_pdv_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_calc_mpc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_calc_mpcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_calc_mpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_calc_mpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_zaduzenje_vpc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_zaduzenje_vpcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_zaduzenje_vpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_zaduzenje_vpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_zaduzenje_pdv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_zaduzenje_pdvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_zaduzenje_pdv' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_zaduzenje_pdvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_zaduzenje_mpc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_zaduzenje_mpcColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_zaduzenje_mpc' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_zaduzenje_mpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ar_sifra() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ar_sifraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ar_sifra' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ar_sifraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ar_naziv() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ar_nazivColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ar_naziv' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ar_nazivColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ar_jmj() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ar_jmjColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ar_jmj' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ar_jmjColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ar_grupa_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ar_grupa_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ar_grupa_fk' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ar_grupa_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ga_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ga_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ga_name' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ga_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.gpdv_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_name' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.gpdv_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_postotak() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.gpdv_postotakColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_postotak' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.gpdv_postotakColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_calc_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.gpdv_calc_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_calc_name' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.gpdv_calc_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_calc_postotak() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.gpdv_calc_postotakColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_calc_postotak' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.gpdv_calc_postotakColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_old_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.gpdv_old_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_old_name' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.gpdv_old_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gpdv_old_postotak() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.gpdv_old_postotakColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gpdv_old_postotak' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.gpdv_old_postotakColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_pov_naknada() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_pov_naknadaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_pov_naknada' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_pov_naknadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_tot_pov_naknada() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_tot_pov_naknadaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_tot_pov_naknada' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_tot_pov_naknadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_calc_marza_ukupno() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_calc_marza_ukupnoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_calc_marza_ukupno' in table 'dt_sklad_Primka' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_calc_marza_ukupnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_calc_marza_percent() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_calc_marza_percentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_calc_marza_percent' in table 'dt_sklad_Primka' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_calc_marza_percentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_calc_marza_JMJ() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_calc_marza_JMJColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_calc_marza_JMJ' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_calc_marza_JMJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isps_id_pkNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Primka.ps_id_pkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setps_id_pkNull()
            Me(Me.tabledt_sklad_Primka.ps_id_pkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isps_pr_id_fkNull() As Boolean
            Return Me.IsNull(Me.tabledt_sklad_Primka.ps_pr_id_fkColumn)
        End Function
        
    End Class
    
End Class
