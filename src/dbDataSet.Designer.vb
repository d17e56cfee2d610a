Option Strict Off
Option Explicit On

Partial Public Class dbDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class qnbaseRow
        Inherits Global.System.Data.DataRow
        
        Private tableqnbase As qnbaseDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q24() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q24""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q25() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q25""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q26() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q26""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q27() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q27Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q27""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q28() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q28""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q29() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q29Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q29""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q30() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q30Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q30""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q31() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q31Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q31""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q32() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q32Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q32""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q33() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q33Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q33""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q33Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q34() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q34""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q35() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q35Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q35""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q35Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q36() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q36Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q36""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q36Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q37() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q37Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q37""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q37Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q38() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q38Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q38""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q38Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q39() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q39Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q39""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q39Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q40() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q40Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q40""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q40Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q41() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q41Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q41""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q41Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q42() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q42Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q42""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q42Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q43() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q43Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q43""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q43Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q44() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q44Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q44""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q44Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q45() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q45Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q45""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q46() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q46Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q46""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q46Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q47() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q47Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q47""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q47Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q48() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q48Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q48""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q48Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q49() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q49Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q49""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q49Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Q50() As String
            Get
                Try 
                    Return CType(Me(Me.tableqnbase.Q50Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("表""qnbase""中列""Q50""的值为 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableqnbase.Q50Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ1Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ1Null()
            Me(Me.tableqnbase.Q1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ2Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ2Null()
            Me(Me.tableqnbase.Q2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ3Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ3Null()
            Me(Me.tableqnbase.Q3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ4Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ4Null()
            Me(Me.tableqnbase.Q4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ5Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ5Null()
            Me(Me.tableqnbase.Q5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ6Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ6Null()
            Me(Me.tableqnbase.Q6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ7Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ7Null()
            Me(Me.tableqnbase.Q7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ8Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ8Null()
            Me(Me.tableqnbase.Q8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ9Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ9Null()
            Me(Me.tableqnbase.Q9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ10Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ10Null()
            Me(Me.tableqnbase.Q10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ11Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ11Null()
            Me(Me.tableqnbase.Q11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ12Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ12Null()
            Me(Me.tableqnbase.Q12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ13Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ13Null()
            Me(Me.tableqnbase.Q13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ14Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ14Null()
            Me(Me.tableqnbase.Q14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ15Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ15Null()
            Me(Me.tableqnbase.Q15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQ16Null() As Boolean
            Return Me.IsNull(Me.tableqnbase.Q16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQ16Null()
            Me(Me.tableqnbase.Q16Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    Private ReadOnly tableshuju As New shujuDataTable()

    Public Sub New()
        Me.Tables.Add(Me.tableshuju)
    End Sub

    Public ReadOnly Property shuju() As shujuDataTable
        Get
            Return Me.tableshuju
        End Get
    End Property

    Partial Public Class qnbaseRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableqnbase = CType(Me.Table, qnbaseDataTable)
        End Sub
    End Class

    Partial Public Class qnbaseDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("qnbase")
        End Sub
        Public ReadOnly Property Q1Column As Global.System.Data.DataColumn = Me.Columns.Add("Q1", GetType(String))
        Public ReadOnly Property Q2Column As Global.System.Data.DataColumn = Me.Columns.Add("Q2", GetType(String))
        Public ReadOnly Property Q3Column As Global.System.Data.DataColumn = Me.Columns.Add("Q3", GetType(String))
        Public ReadOnly Property Q4Column As Global.System.Data.DataColumn = Me.Columns.Add("Q4", GetType(String))
        Public ReadOnly Property Q5Column As Global.System.Data.DataColumn = Me.Columns.Add("Q5", GetType(String))
        Public ReadOnly Property Q6Column As Global.System.Data.DataColumn = Me.Columns.Add("Q6", GetType(String))
        Public ReadOnly Property Q7Column As Global.System.Data.DataColumn = Me.Columns.Add("Q7", GetType(String))
        Public ReadOnly Property Q8Column As Global.System.Data.DataColumn = Me.Columns.Add("Q8", GetType(String))
        Public ReadOnly Property Q9Column As Global.System.Data.DataColumn = Me.Columns.Add("Q9", GetType(String))
        Public ReadOnly Property Q10Column As Global.System.Data.DataColumn = Me.Columns.Add("Q10", GetType(String))
        Public ReadOnly Property Q11Column As Global.System.Data.DataColumn = Me.Columns.Add("Q11", GetType(String))
        Public ReadOnly Property Q12Column As Global.System.Data.DataColumn = Me.Columns.Add("Q12", GetType(String))
        Public ReadOnly Property Q13Column As Global.System.Data.DataColumn = Me.Columns.Add("Q13", GetType(String))
        Public ReadOnly Property Q14Column As Global.System.Data.DataColumn = Me.Columns.Add("Q14", GetType(String))
        Public ReadOnly Property Q15Column As Global.System.Data.DataColumn = Me.Columns.Add("Q15", GetType(String))
        Public ReadOnly Property Q16Column As Global.System.Data.DataColumn = Me.Columns.Add("Q16", GetType(String))
        Public ReadOnly Property Q24Column As Global.System.Data.DataColumn = Me.Columns.Add("Q24", GetType(String))
        Public ReadOnly Property Q25Column As Global.System.Data.DataColumn = Me.Columns.Add("Q25", GetType(String))
        Public ReadOnly Property Q26Column As Global.System.Data.DataColumn = Me.Columns.Add("Q26", GetType(String))
        Public ReadOnly Property Q27Column As Global.System.Data.DataColumn = Me.Columns.Add("Q27", GetType(String))
        Public ReadOnly Property Q28Column As Global.System.Data.DataColumn = Me.Columns.Add("Q28", GetType(String))
        Public ReadOnly Property Q29Column As Global.System.Data.DataColumn = Me.Columns.Add("Q29", GetType(String))
        Public ReadOnly Property Q30Column As Global.System.Data.DataColumn = Me.Columns.Add("Q30", GetType(String))
        Public ReadOnly Property Q31Column As Global.System.Data.DataColumn = Me.Columns.Add("Q31", GetType(String))
        Public ReadOnly Property Q32Column As Global.System.Data.DataColumn = Me.Columns.Add("Q32", GetType(String))
        Public ReadOnly Property Q33Column As Global.System.Data.DataColumn = Me.Columns.Add("Q33", GetType(String))
        Public ReadOnly Property Q34Column As Global.System.Data.DataColumn = Me.Columns.Add("Q34", GetType(String))
        Public ReadOnly Property Q35Column As Global.System.Data.DataColumn = Me.Columns.Add("Q35", GetType(String))
        Public ReadOnly Property Q36Column As Global.System.Data.DataColumn = Me.Columns.Add("Q36", GetType(String))
        Public ReadOnly Property Q37Column As Global.System.Data.DataColumn = Me.Columns.Add("Q37", GetType(String))
        Public ReadOnly Property Q38Column As Global.System.Data.DataColumn = Me.Columns.Add("Q38", GetType(String))
        Public ReadOnly Property Q39Column As Global.System.Data.DataColumn = Me.Columns.Add("Q39", GetType(String))
        Public ReadOnly Property Q40Column As Global.System.Data.DataColumn = Me.Columns.Add("Q40", GetType(String))
        Public ReadOnly Property Q41Column As Global.System.Data.DataColumn = Me.Columns.Add("Q41", GetType(String))
        Public ReadOnly Property Q42Column As Global.System.Data.DataColumn = Me.Columns.Add("Q42", GetType(String))
        Public ReadOnly Property Q43Column As Global.System.Data.DataColumn = Me.Columns.Add("Q43", GetType(String))
        Public ReadOnly Property Q44Column As Global.System.Data.DataColumn = Me.Columns.Add("Q44", GetType(String))
        Public ReadOnly Property Q45Column As Global.System.Data.DataColumn = Me.Columns.Add("Q45", GetType(String))
        Public ReadOnly Property Q46Column As Global.System.Data.DataColumn = Me.Columns.Add("Q46", GetType(String))
        Public ReadOnly Property Q47Column As Global.System.Data.DataColumn = Me.Columns.Add("Q47", GetType(String))
        Public ReadOnly Property Q48Column As Global.System.Data.DataColumn = Me.Columns.Add("Q48", GetType(String))
        Public ReadOnly Property Q49Column As Global.System.Data.DataColumn = Me.Columns.Add("Q49", GetType(String))
        Public ReadOnly Property Q50Column As Global.System.Data.DataColumn = Me.Columns.Add("Q50", GetType(String))

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New qnbaseRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(qnbaseRow)
        End Function
    End Class

    ''' <summary>The draw records: Q0 序号, Q1 奖项, Q2 备注, Q3 时间, Q4 姓名 to Q11 年龄.</summary>
    Partial Public Class shujuDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("shuju")
            Me.Columns.Add("Q0", GetType(Integer))
            For i As Integer = 1 To 11
                Me.Columns.Add("Q" & i, If(i = 3, GetType(Date), GetType(String)))
            Next
        End Sub
    End Class
End Class

Namespace dbDataSetTableAdapters

    Partial Public Class shujuTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>Fills the table with every shuju row in Q0 order.</summary>
        Public Overridable Function Fill(ByVal dataTable As dbDataSet.shujuDataTable) As Integer
            If Me.ClearBeforeFill Then
                dataTable.Clear()
            End If
            Dim cn As New Global.System.Data.OleDb.OleDbConnection
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./images/sys/db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            cn.Open()
            Try
                Dim da As New Global.System.Data.OleDb.OleDbDataAdapter(New Global.System.Data.OleDb.OleDbCommand("select * from shuju order by Q0 asc", cn))
                Return da.Fill(dataTable)
            Finally
                cn.Close()
            End Try
        End Function
    End Class
End Namespace
