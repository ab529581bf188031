' Holds one integration payload built around a single game: one DBJOGO and one DBBORDERO, plus
' arrays of the game's related records (actions, officials, line-ups, time-outs, protests,
' substitutions, stages, libero changes, affiliated professionals). XmlSerializer reads and writes
' it, and the Order values fix the sequence of the child elements. Every property follows the same
' pattern: a private backing field, a getter that returns that field, and a setter that stores the
' value and then raises PropertyChanged with the property's own name. Any bound UI or listener is
' therefore told after each whole-value assignment.
Option Strict On
Imports Microsoft.VisualBasic
Imports System
Imports System.Xml
Imports System.Xml.Serialization


Namespace ConexaoSqlServer
    
    ''' <summary>
    ''' XmlType places the serialized type in the XML namespace named here. Serializable allows
    ''' runtime serialization. DebuggerStepThrough makes the debugger step over these simple
    ''' accessors. DesignerCategory("code") keeps designers from opening the class as a component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class dbIntegracaoCalroLix
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Only Jogo and Bordero hold single objects. Every other field is an array that stays
        ''' Nothing until assigned, so readers must check for Nothing before looping.
        ''' </summary>
        Private jogoField As DBJOGO
        
        Private acaoJogoField() As DBACAOJOGO
        
        Private escalaOficialField() As DBESCALAOFICIAL
        
        Private escalacaoJogoField() As DBESCALACAOJOGO
        
        Private escalacaoProfissionalField() As DBESCALACAOPROFISSIONAL
        
        Private pedidoTempoField() As DBPEDIDOTEMPO
        
        Private protestoJogoField() As DBPROTESTOJOGO
        
        Private substituicaoField() As DBSUBSTITUICAO
        
        Private borderoField As DBBORDERO
        
        Private titularPedidoTempoField() As DBTITULARPEDIDOTEMPO
        
        Private etapaField() As DBETAPA
        
        Private redesignacaoLiberoField() As DBREDESIGNACAOLIBERO
        
        Private profissionalFiliadoField() As DBPROFISSIONALFILIADO
        
        ''' <summary>
        ''' Once any member has an Order, XmlSerializer requires every serialized member to have
        ''' one. A new property must get its own unique Order, for example 13 after
        ''' ProfissionalFiliado, or serialization fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Jogo() As DBJOGO
            Get
                Return Me.jogoField
            End Get
            Set
                Me.jogoField = value
                ' The event is raised after the field is updated, so a handler that reads Jogo
                ' sees the new value. There is no equality check, so assigning the same object
                ' again still raises the event.
                Me.RaisePropertyChanged("Jogo")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes the array as a wrapper element named AcaoJogo with one child per item.
        ''' The getter hands back the stored array itself, so changing its elements in place raises
        ''' no PropertyChanged; only assigning a new array does.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
        Public Property AcaoJogo() As DBACAOJOGO()
            Get
                Return Me.acaoJogoField
            End Get
            Set
                Me.acaoJogoField = value
                Me.RaisePropertyChanged("AcaoJogo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=2)>  _
        Public Property EscalaOficial() As DBESCALAOFICIAL()
            Get
                Return Me.escalaOficialField
            End Get
            Set
                Me.escalaOficialField = value
                Me.RaisePropertyChanged("EscalaOficial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=3)>  _
        Public Property EscalacaoJogo() As DBESCALACAOJOGO()
            Get
                Return Me.escalacaoJogoField
            End Get
            Set
                Me.escalacaoJogoField = value
                Me.RaisePropertyChanged("EscalacaoJogo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=4)>  _
        Public Property EscalacaoProfissional() As DBESCALACAOPROFISSIONAL()
            Get
                Return Me.escalacaoProfissionalField
            End Get
            Set
                Me.escalacaoProfissionalField = value
                Me.RaisePropertyChanged("EscalacaoProfissional")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=5)>  _
        Public Property PedidoTempo() As DBPEDIDOTEMPO()
            Get
                Return Me.pedidoTempoField
            End Get
            Set
                Me.pedidoTempoField = value
                Me.RaisePropertyChanged("PedidoTempo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=6)>  _
        Public Property ProtestoJogo() As DBPROTESTOJOGO()
            Get
                Return Me.protestoJogoField
            End Get
            Set
                Me.protestoJogoField = value
                Me.RaisePropertyChanged("ProtestoJogo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=7)>  _
        Public Property Substituicao() As DBSUBSTITUICAO()
            Get
                Return Me.substituicaoField
            End Get
            Set
                Me.substituicaoField = value
                Me.RaisePropertyChanged("Substituicao")
            End Set
        End Property
        
        ''' <summary>
        ''' Bordero uses XmlElement like Jogo because it is a single object, not a wrapped list. Its
        ''' position 8 falls between the Substituicao and TitularPedidoTempo arrays.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Bordero() As DBBORDERO
            Get
                Return Me.borderoField
            End Get
            Set
                Me.borderoField = value
                Me.RaisePropertyChanged("Bordero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=9)>  _
        Public Property TitularPedidoTempo() As DBTITULARPEDIDOTEMPO()
            Get
                Return Me.titularPedidoTempoField
            End Get
            Set
                Me.titularPedidoTempoField = value
                Me.RaisePropertyChanged("TitularPedidoTempo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=10)>  _
        Public Property Etapa() As DBETAPA()
            Get
                Return Me.etapaField
            End Get
            Set
                Me.etapaField = value
                Me.RaisePropertyChanged("Etapa")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Order:=11)>  _
        Public Property RedesignacaoLibero() As DBREDESIGNACAOLIBERO()
            Get
                Return Me.redesignacaoLiberoField
            End Get
            Set
                Me.redesignacaoLiberoField = value
                Me.RaisePropertyChanged("RedesignacaoLibero")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 12 is the last position, so ProfissionalFiliado is written after every other child
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=12)>  _
        Public Property ProfissionalFiliado() As DBPROFISSIONALFILIADO()
            Get
                Return Me.profissionalFiliadoField
            End Get
            Set
                Me.profissionalFiliadoField = value
                Me.RaisePropertyChanged("ProfissionalFiliado")
            End Set
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides the event from designer property grids. It exists to satisfy
        ''' INotifyPropertyChanged for data binding.
        ''' </summary>
        <System.ComponentModel.BrowsableAttribute(false)>  _
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters are fine on an
            ' unbound instance. The string passed must match the property name exactly for
            ' bindings to refresh.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
