' Holds one record of twenty-two text values: a set of ten fields, a second set of the same ten
' names with a "1" suffix, and two more named nClass and nTotal. Callers fill every field at once
' through the constructor, then read or replace single values through the matching properties. No
' value is parsed, checked or calculated here, so numeric text stays exactly as supplied. Because
' Stock is a Structure, each assignment copies the whole record, and changing a copy leaves the
' original unchanged.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc

Public Structure Stock
    ''' <summary>
    ''' Declared first but passed last to the constructor, so field order here does not match
    ''' argument order.
    ''' </summary>
    Private m_nClass, m_nTotal As String
    Private m_symbol, m_amount, m_cost, m_bid, m_gain, m_percent, m_keep, m_exp_amount, m_market, m_tcost As String
    ''' <summary>
    ''' Mirrors the previous line one for one. Nothing in this structure links a field to its "1"
    ''' counterpart, so each pair can hold unrelated text.
    ''' </summary>
    Private m_symbol1, m_amount1, m_cost1, m_bid1, m_gain1, m_percent1, m_keep1, m_exp_amount1, m_market1, m_tcost1 As String

    ''' <summary>
    ''' Arguments are positional: the ten unsuffixed values, then the ten suffixed ones in the same
    ''' order, then nClass and nTotal. Every parameter is a String, so two swapped arguments still
    ''' compile and are stored under the wrong names. A Stock built with the implicit parameterless
    ''' constructor has all twenty-two fields left as Nothing.
    ''' </summary>
    Public Sub New(ByVal symbol As String, ByVal amount As String, ByVal cost As String, ByVal bid As String, ByVal gain As String, ByVal percent As String, ByVal keep As String, ByVal exp_amount As String, ByVal market As String, ByVal tcost As String, _
        ByVal symbol1 As String, ByVal amount1 As String, ByVal cost1 As String, ByVal bid1 As String, ByVal gain1 As String, ByVal percent1 As String, ByVal keep1 As String, ByVal exp_amount1 As String, ByVal market1 As String, ByVal tcost1 As String, ByVal nClass As String, ByVal nTotal As String)
        m_nClass = nClass
        m_nTotal = nTotal
        m_symbol = symbol
        m_amount = amount
        m_cost = cost
        m_bid = bid
        m_gain = gain
        m_percent = percent
        m_keep = keep
        m_exp_amount = exp_amount
        m_market = market
        m_tcost = tcost
        m_symbol1 = symbol1
        m_amount1 = amount1
        m_cost1 = cost1
        m_bid1 = bid1
        m_gain1 = gain1
        m_percent1 = percent1
        m_keep1 = keep1
        m_exp_amount1 = exp_amount1
        m_market1 = market1
        m_tcost1 = tcost1
    End Sub
    ''' <summary>
    ''' Every property is a plain pass-through to its field with no validation. Setting one on a
    ''' Stock read from a collection or returned by a method changes only that copy, so the altered
    ''' value must be stored back.
    ''' </summary>
    Public Property nClass() As String
        Get
            Return m_nClass
        End Get
        Set(ByVal value As String)
            m_nClass = value
        End Set
    End Property
    Public Property nTotal() As String
        Get
            Return m_nTotal
        End Get
        Set(ByVal value As String)
            m_nTotal = value
        End Set
    End Property

    ''' <summary>
    ''' symbol and symbol1 are independent values, and setting one never updates the other.
    ''' </summary>
    Public Property symbol() As String
        Get
            Return m_symbol
        End Get
        Set(ByVal value As String)
            m_symbol = value
        End Set
    End Property
    Public Property symbol1() As String
        Get
            Return m_symbol1
        End Get
        Set(ByVal value As String)
            m_symbol1 = value
        End Set
    End Property
    Public Property amount() As String
        Get
            Return m_amount
        End Get
        Set(ByVal value As String)
            m_amount = value
        End Set
    End Property
    Public Property amount1() As String
        Get
            Return m_amount1
        End Get
        Set(ByVal value As String)
            m_amount1 = value
        End Set
    End Property
    Public Property bid() As String
        Get
            Return m_bid
        End Get
        Set(ByVal value As String)
            m_bid = value
        End Set
    End Property
    Public Property bid1() As String
        Get
            Return m_bid1
        End Get
        Set(ByVal value As String)
            m_bid1 = value
        End Set
    End Property
    ''' <summary>
    ''' gain is stored as given. It is not derived from cost, bid or amount, so the caller must keep
    ''' any relationship between them.
    ''' </summary>
    Public Property gain() As String
        Get
            Return m_gain
        End Get
        Set(ByVal value As String)
            m_gain = value
        End Set
    End Property
    Public Property gain1() As String
        Get
            Return m_gain1
        End Get
        Set(ByVal value As String)
            m_gain1 = value
        End Set
    End Property
    ''' <summary>
    ''' percent is supplied text, not computed from gain or cost, so it can disagree with them
    ''' unless the caller keeps them in step.
    ''' </summary>
    Public Property percent() As String
        Get
            Return m_percent
        End Get
        Set(ByVal value As String)
            m_percent = value
        End Set
    End Property
    Public Property percent1() As String
        Get
            Return m_percent1
        End Get
        Set(ByVal value As String)
            m_percent1 = value
        End Set
    End Property

    Public Property keep() As String
        Get
            Return m_keep
        End Get
        Set(ByVal value As String)
            m_keep = value
        End Set
    End Property
    Public Property keep1() As String
        Get
            Return m_keep1
        End Get
        Set(ByVal value As String)
            m_keep1 = value
        End Set
    End Property
    Public Property exp_amount() As String
        Get
            Return m_exp_amount
        End Get
        Set(ByVal value As String)
            m_exp_amount = value
        End Set
    End Property
    Public Property exp_amount1() As String
        Get
            Return m_exp_amount1
        End Get
        Set(ByVal value As String)
            m_exp_amount1 = value
        End Set
    End Property
    Public Property market() As String
        Get
            Return m_market
        End Get
        Set(ByVal value As String)
            m_market = value
        End Set
    End Property
    Public Property market1() As String
        Get
            Return m_market1
        End Get
        Set(ByVal value As String)
            m_market1 = value
        End Set
    End Property
    ''' <summary>
    ''' cost and tcost are separate fields, and assigning one leaves the other as it was.
    ''' </summary>
    Public Property cost() As String
        Get
            Return m_cost
        End Get
        Set(ByVal value As String)
            m_cost = value
        End Set
    End Property
    Public Property cost1() As String
        Get
            Return m_cost1
        End Get
        Set(ByVal value As String)
            m_cost1 = value
        End Set
    End Property
    ''' <summary>
    ''' tcost is set only directly or through the constructor's tenth argument. No other property
    ''' reads or writes it.
    ''' </summary>
    Public Property tcost() As String
        Get
            Return m_tcost
        End Get
        Set(ByVal value As String)
            m_tcost = value
        End Set
    End Property
    ''' <summary>
    ''' tcost1 is the constructor's twentieth argument, right before nClass and nTotal.
    ''' </summary>
    Public Property tcost1() As String
        Get
            Return m_tcost1
        End Get
        Set(ByVal value As String)
            m_tcost1 = value
        End Set
    End Property
End Structure
