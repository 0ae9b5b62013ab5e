Option Strict Off
Option Explicit On

Partial Public Class dsReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtFormI9Row
        Inherits Global.System.Data.DataRow
        
        Private tabledtFormI9 As dtFormI9DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListBDocExpirationDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListBDocExpirationDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListBDocExpirationDate' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListBDocExpirationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListCDocTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListCDocTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListCDocTitle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListCDocTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListCIssuingAuthority() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListCIssuingAuthorityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListCIssuingAuthority' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListCIssuingAuthorityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListCDocNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListCDocNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListCDocNo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListCDocNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListCDocExpirationDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListCDocExpirationDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListCDocExpirationDate' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListCDocExpirationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2dtmCertificationBeganEmploymentDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2dtmCertificationBeganEmploymentDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2dtmCertificationBeganEmploymentDate' in table 'dtFormI9' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2dtmCertificationBeganEmploymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2CertificationSignature() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2CertificationSignatureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2CertificationSignature' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2CertificationSignatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2CertificationPrintName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2CertificationPrintNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2CertificationPrintName' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2CertificationPrintNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2CertificationTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2CertificationTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2CertificationTitle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2CertificationTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2CertificationAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2CertificationAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2CertificationAddress' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2CertificationAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2dtmCertificationDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2dtmCertificationDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2dtmCertificationDate' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2dtmCertificationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3NewName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3NewNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3NewName' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3NewNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3dtmDateOfRehire() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3dtmDateOfRehireColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3dtmDateOfRehire' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3dtmDateOfRehireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3DocTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3DocTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3DocTitle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3DocTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3DocNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3DocNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3DocNo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3DocNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3dtmExpirationDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3dtmExpirationDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3dtmExpirationDate' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3dtmExpirationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3Signature() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3SignatureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3Signature' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3SignatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3SignatureDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3SignatureDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3SignatureDate' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3SignatureDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R_S2ListADocTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.R_S2ListADocTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_S2ListADocTitle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.R_S2ListADocTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R_S2ListBDocTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.R_S2ListBDocTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_S2ListBDocTitle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.R_S2ListBDocTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R_S2ListCDocTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.R_S2ListCDocTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_S2ListCDocTitle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.R_S2ListCDocTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployeeSignatureReport() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployeeSignatureReportColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeSignatureReport' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployeeSignatureReportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerPrintName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerPrintNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerPrintName' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerPrintNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerSignature() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerSignatureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerSignature' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerSignatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerSignatureReport() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerSignatureReportColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerSignatureReport' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerSignatureReportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerStreetNameAndNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerStreetNameAndNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerStreetNameAndNo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerStreetNameAndNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerCity() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerCity' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerState() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerState' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerZipCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerZipCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerZipCode' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerZipCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerPrintName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerPrintNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerPrintName' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerPrintNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerPrintTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerPrintTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerPrintTitle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerPrintTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerSignature() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerSignatureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerSignature' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerSignatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerSignatureReport() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerSignatureReportColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerSignatureReport' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerSignatureReportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerBusinessOrganizationName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerBusinessOrganizationNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerBusinessOrganizationName' in table 'dtFormI9' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerBusinessOrganizationNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerStreetNameAndNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerStreetNameAndNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerStreetNameAndNo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerStreetNameAndNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerCity() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerCity' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerCityColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
