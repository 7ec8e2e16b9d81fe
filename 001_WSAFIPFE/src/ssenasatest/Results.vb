' Holds the data types for the answers of the web service in the namespace given on each class, so
' that XmlSerializer can map its XML to objects. webServiceResult carries the fields every answer
' shares: a transaction code, a list of errors and a boolean result. resultadoTransaccionSenasaWS
' adds a list of transactions, and resultadoTransaccionSenasaPaginadoWS adds a page count on top
' of that. Every property setter stores its value and then raises PropertyChanged with the
' property's own name.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace ssenasatest

    ''' <summary>
    ''' One error entry of an answer, written as c_error then d_error in that element order;
    ''' unqualified form means these child elements carry no namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private c_errorField As String

        Private d_errorField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property c_error() As String
            Get
                Return Me.c_errorField
            End Get
            Set
                Me.c_errorField = value
                ' The event is raised only after the field is stored, so a handler that reads
                ' c_error already sees the new value.
                Me.RaisePropertyChanged("c_error")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property d_error() As String
            Get
                Return Me.d_errorField
            End Get
            Set
                Me.d_errorField = value
                Me.RaisePropertyChanged("d_error")
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' The XmlInclude entries let XmlSerializer read or write either derived class wherever
    ''' webServiceResult is declared, telling them apart by xsi:type; a new subclass must be listed
    ''' here too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaWS)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaPaginadoWS))>  _
    Public Class webServiceResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private codigoTransaccionField As String

        Private erroresField() As webServiceError

        Private resultadoField As Boolean

        ''' <summary>
        ''' Backs resultadoSpecified; it decides whether resultado takes part in the XML at all.
        ''' </summary>
        Private resultadoFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigoTransaccion() As String
            Get
                Return Me.codigoTransaccionField
            End Get
            Set
                Me.codigoTransaccionField = value
                Me.RaisePropertyChanged("codigoTransaccion")
            End Set
        End Property

        ''' <summary>
        ''' IsNullable on an array element applies to each item, so a Nothing entry in errores is
        ''' written as an errores element with xsi:nil rather than dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property resultado() As Boolean
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
                Me.RaisePropertyChanged("resultado")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML, but XmlSerializer still uses it by its name:
        ''' resultado is written only while this is True and is set to True when the element is
        ''' read. A False resultado with this False therefore means the element was absent, not a
        ''' false result.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultadoSpecified() As Boolean
            Get
                Return Me.resultadoFieldSpecified
            End Get
            Set
                Me.resultadoFieldSpecified = value
                Me.RaisePropertyChanged("resultadoSpecified")
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so that the derived result classes can raise the event from their own setters;
        ''' RaiseEvent does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaPaginadoWS))>  _
    Public Class resultadoTransaccionSenasaWS
        Inherits webServiceResult

        Private listField() As transaccionSenasa

        ''' <summary>
        ''' Order restarts at 0 in each class; XmlSerializer writes the inherited elements first, so
        ''' list follows resultado.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=0)>  _
        Public Property list() As transaccionSenasa()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class resultadoTransaccionSenasaPaginadoWS
        Inherits resultadoTransaccionSenasaWS

        Private cantPaginasField As Long

        Private cantPaginasFieldSpecified As Boolean

        ''' <summary>
        ''' Long matches a 64-bit page count in the schema.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property

        ''' <summary>
        ''' The same Specified pattern as resultadoSpecified: setting cantPaginas to 3 without
        ''' setting this to True leaves cantPaginas out of the written XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
    End Class

End Namespace
