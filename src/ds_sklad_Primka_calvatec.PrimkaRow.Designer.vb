Option Strict Off
Option Explicit On

Partial Public Class ds_sklad_Primka_calvatec
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dt_sklad_Primka_RekapPoreza_ZADUZENJEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dt_sklad_Primka_RekapPoreza_ZADUZENJERow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ds_sklad_Primka_calvatec = New ds_sklad_Primka_calvatec()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dt_sklad_Primka_RekapPoreza_ZADUZENJEDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dt_sklad_PrimkaRow
        Inherits Global.System.Data.DataRow
        
        Private tabledt_sklad_Primka As dt_sklad_PrimkaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledt_sklad_Primka = CType(Me.Table,dt_sklad_PrimkaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_id_pk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_id_pkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_id_pk' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_id_pkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_pr_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_pr_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_pr_id_fk' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_pr_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_id_fk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_id_fkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_id_fk' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_id_fkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_kolicina() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_kolicinaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_kolicina' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_ar_kolicinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ps_ar_cijena_vpc_osn() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_ar_cijena_vpc_osnColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_cijena_vpc_osn' in table 'dt_sklad_Primka' is DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_ar_zavisni_trosak_vpc' in table 'dt_sklad_Primka' is D"& _ 
                            "BNull.", e)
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
        Public Property ps_calc_marza() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_sklad_Primka.ps_calc_marzaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ps_calc_marza' in table 'dt_sklad_Primka' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_sklad_Primka.ps_calc_marzaColumn) = value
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
        
    End Class
    
End Class
