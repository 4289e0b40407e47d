/*
 * Maps each row of the dbo.MasterInvoice table to an object that LINQ to SQL can load, track and
 * save, keyed by the combination of Invoice_No, point_No and Branch_No. Every column property
 * follows one setter pattern: compare with the stored value, call a partial Changing hook, raise
 * PropertyChanging, store the value, raise PropertyChanged with the column's property name, then
 * call a partial Changed hook. Two EntitySet<SlaveInv> collections link this invoice to SlaveInv
 * rows through the same three key columns. Their attach and detach callbacks keep each SlaveInv's
 * back-reference (MasterInvoice or MasterInvoice1) pointing at the invoice that holds it.
 */
using System;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Data;
using System.ComponentModel;

namespace ValroNex
{
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.MasterInvoice")]
	public partial class MasterInvoice : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One static instance is shared by every MasterInvoice and reused by every
		/// SendPropertyChanging call, so raising a changing notification allocates nothing; the
		/// same args object is passed whichever property is changing.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Backs Invoice_No, which is one of three primary key columns together with _point_No and
		/// _Branch_No; only the three values together identify a row.
		/// </summary>
		private int _Invoice_No;
		
		/// <summary>
		/// Holds the Date column, while _Sell_Time below is mapped to a full DateTime column, so
		/// the two are stored as separate columns.
		/// </summary>
		private System.DateTime _Sell_Date;
		
		private System.DateTime _Sell_Time;
		
		private int _Print_copy;
		
		/// <summary>
		/// Nullable fields like this one match columns declared without NOT NULL, so a database
		/// null reads back as a Nullable with no value rather than zero.
		/// </summary>
		private System.Nullable<int> _Cashier_No;
		
		private int _point_No;
		
		private System.Nullable<int> _Company_No;
		
		private int _Branch_No;
		
		private System.Nullable<int> _Store_No;
		
		private System.Nullable<int> _Customer_No;
		
		private System.Nullable<int> _Year;
		
		private System.Nullable<int> _payment_type_No;
		
		private System.Nullable<int> _Invoice_Status_No;
		
		private System.Nullable<int> _Delivery_Man_No;
		
		private System.Nullable<int> _Capten_No;
		
		private string _Tax_free_Card_No;
		
		private string _Gift_Card_No;
		
		private string _Cheque_No;
		
		private System.Nullable<int> _Delivery_Status_No;
		
		private System.Nullable<int> _Order_Type_No;
		
		private System.Nullable<double> _Paid_Value;
		
		private System.Nullable<double> _Payment_Value;
		
		private string _ReservationTable_ID;
		
		/// <summary>
		/// Mapped to a TinyInt column, so the stored value is limited to the byte range 0 to 255.
		/// </summary>
		private System.Nullable<byte> _CardType;
		
		/// <summary>
		/// Mapped to Decimal(18,3), so the database keeps three digits after the point; extra
		/// decimal places held here are not preserved by the column.
		/// </summary>
		private System.Nullable<decimal> _PointValue;
		
		private System.Nullable<bool> _ReturnToOrderScreen1;
		
		private System.Nullable<bool> _ReturnToOrderScreen2;
		
		private System.Nullable<bool> _ReturnToOrderScreen3;
		
		private System.Nullable<bool> _ReturnToOrderScreen4;
		
		private System.Nullable<bool> _ReturnToOrderScreen5;
		
		private System.Nullable<bool> _ReturnToOrderScreen6;
		
		private System.Nullable<int> _waterID;
		
		private string _Cust_CarNumber;
		
		private System.Nullable<double> _CarOdometer;
		
		/// <summary>
		/// Holds the SlaveInv rows of the MasterInvoice_SlaveInv association; created once in the
		/// constructor and never replaced, since the SlaveInvs setter only calls Assign on it.
		/// </summary>
		private EntitySet<SlaveInv> _SlaveInvs;
		
		/// <summary>
		/// Second collection over the same key columns, for the MasterInvoice_SlaveInv1
		/// association; its members point back through SlaveInv.MasterInvoice1 instead of
		/// SlaveInv.MasterInvoice.
		/// </summary>
		private EntitySet<SlaveInv> _SlaveInvs1;
		
    #region Extensibility Method Definitions
    /// <summary>
    /// These partial methods are hooks another part of this partial class may implement; where no
    /// implementation exists, the calls to them in the setters and constructor do nothing.
    /// </summary>
    partial void OnLoaded();
    /// <summary>
    /// LINQ to SQL calls OnValidate while submitting changes, passing whether this entity is being
    /// inserted, updated or deleted.
    /// </summary>
    partial void OnValidate(System.Data.Linq.ChangeAction action);
    partial void OnCreated();
    /// <summary>
    /// Each Changing hook gets the new value while the field still holds the old one; the matching
    /// Changed hook runs after the field and PropertyChanged have been updated.
    /// </summary>
    partial void OnInvoice_NoChanging(int value);
    partial void OnInvoice_NoChanged();
    partial void OnSell_DateChanging(System.DateTime value);
    partial void OnSell_DateChanged();
    partial void OnSell_TimeChanging(System.DateTime value);
    partial void OnSell_TimeChanged();
    partial void OnPrint_copyChanging(int value);
    partial void OnPrint_copyChanged();
    partial void OnCashier_NoChanging(System.Nullable<int> value);
    partial void OnCashier_NoChanged();
    partial void Onpoint_NoChanging(int value);
    partial void Onpoint_NoChanged();
    partial void OnCompany_NoChanging(System.Nullable<int> value);
    partial void OnCompany_NoChanged();
    partial void OnBranch_NoChanging(int value);
    partial void OnBranch_NoChanged();
    partial void OnStore_NoChanging(System.Nullable<int> value);
    partial void OnStore_NoChanged();
    partial void OnCustomer_NoChanging(System.Nullable<int> value);
    partial void OnCustomer_NoChanged();
    partial void OnYearChanging(System.Nullable<int> value);
    partial void OnYearChanged();
    partial void Onpayment_type_NoChanging(System.Nullable<int> value);
    partial void Onpayment_type_NoChanged();
    partial void OnInvoice_Status_NoChanging(System.Nullable<int> value);
    partial void OnInvoice_Status_NoChanged();
    partial void OnDelivery_Man_NoChanging(System.Nullable<int> value);
    partial void OnDelivery_Man_NoChanged();
    partial void OnCapten_NoChanging(System.Nullable<int> value);
    partial void OnCapten_NoChanged();
    partial void OnTax_free_Card_NoChanging(string value);
    partial void OnTax_free_Card_NoChanged();
    partial void OnGift_Card_NoChanging(string value);
    partial void OnGift_Card_NoChanged();
    partial void OnCheque_NoChanging(string value);
    partial void OnCheque_NoChanged();
    partial void OnDelivery_Status_NoChanging(System.Nullable<int> value);
    partial void OnDelivery_Status_NoChanged();
    partial void OnOrder_Type_NoChanging(System.Nullable<int> value);
    partial void OnOrder_Type_NoChanged();
    partial void OnPaid_ValueChanging(System.Nullable<double> value);
    partial void OnPaid_ValueChanged();
    partial void OnPayment_ValueChanging(System.Nullable<double> value);
    partial void OnPayment_ValueChanged();
    partial void OnReservationTable_IDChanging(string value);
    partial void OnReservationTable_IDChanged();
    partial void OnCardTypeChanging(System.Nullable<byte> value);
    partial void OnCardTypeChanged();
    partial void OnPointValueChanging(System.Nullable<decimal> value);
    partial void OnPointValueChanged();
    partial void OnReturnToOrderScreen1Changing(System.Nullable<bool> value);
    partial void OnReturnToOrderScreen1Changed();
    partial void OnReturnToOrderScreen2Changing(System.Nullable<bool> value);
    partial void OnReturnToOrderScreen2Changed();
    partial void OnReturnToOrderScreen3Changing(System.Nullable<bool> value);
    partial void OnReturnToOrderScreen3Changed();
    partial void OnReturnToOrderScreen4Changing(System.Nullable<bool> value);
    partial void OnReturnToOrderScreen4Changed();
    partial void OnReturnToOrderScreen5Changing(System.Nullable<bool> value);
    partial void OnReturnToOrderScreen5Changed();
    partial void OnReturnToOrderScreen6Changing(System.Nullable<bool> value);
    partial void OnReturnToOrderScreen6Changed();
    partial void OnwaterIDChanging(System.Nullable<int> value);
    partial void OnwaterIDChanged();
    partial void OnCust_CarNumberChanging(string value);
    partial void OnCust_CarNumberChanged();
    partial void OnCarOdometerChanging(System.Nullable<double> value);
    partial void OnCarOdometerChanged();
    #endregion
		
		public MasterInvoice()
		{
			// Both collections are built before OnCreated runs, so an OnCreated implementation can
			// already use SlaveInvs and SlaveInvs1; the callbacks passed here run whenever an item
			// is added to or removed from a set.
			this._SlaveInvs = new EntitySet<SlaveInv>(new Action<SlaveInv>(this.attach_SlaveInvs), new Action<SlaveInv>(this.detach_SlaveInvs));
			this._SlaveInvs1 = new EntitySet<SlaveInv>(new Action<SlaveInv>(this.attach_SlaveInvs1), new Action<SlaveInv>(this.detach_SlaveInvs1));
			OnCreated();
		}
		
		/// <summary>
		/// First of the three primary key columns; the composite key Invoice_No, point_No,
		/// Branch_No is also the ThisKey used by both SlaveInv associations below.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Invoice_No", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int Invoice_No
		{
			get
			{
				return this._Invoice_No;
			}
			set
			{
				// An unchanged value short-circuits the whole setter: assigning 5 when the field
				// already holds 5 raises no events and calls no hooks, so the change tracker sees
				// nothing.
				if ((this._Invoice_No != value))
				{
					this.OnInvoice_NoChanging(value);
					// PropertyChanging is raised before the assignment so that a listener such as
					// the LINQ to SQL change tracker can record the entity while the old value is
					// still in place.
					this.SendPropertyChanging();
					this._Invoice_No = value;
					// The name passed here must match the property name exactly, because bound
					// listeners match PropertyChanged events by that string.
					this.SendPropertyChanged("Invoice_No");
					this.OnInvoice_NoChanged();
				}
			}
		}
		
		/// <summary>
		/// Declared NOT NULL, so it uses a plain DateTime; an unset instance holds
		/// DateTime.MinValue until a value is assigned.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sell_Date", DbType="Date NOT NULL")]
		public System.DateTime Sell_Date
		{
			get
			{
				return this._Sell_Date;
			}
			set
			{
				if ((this._Sell_Date != value))
				{
					this.OnSell_DateChanging(value);
					this.SendPropertyChanging();
					this._Sell_Date = value;
					this.SendPropertyChanged("Sell_Date");
					this.OnSell_DateChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sell_Time", DbType="DateTime NOT NULL")]
		public System.DateTime Sell_Time
		{
			get
			{
				return this._Sell_Time;
			}
			set
			{
				if ((this._Sell_Time != value))
				{
					this.OnSell_TimeChanging(value);
					this.SendPropertyChanging();
					this._Sell_Time = value;
					this.SendPropertyChanged("Sell_Time");
					this.OnSell_TimeChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Print_copy", DbType="Int NOT NULL")]
		public int Print_copy
		{
			get
			{
				return this._Print_copy;
			}
			set
			{
				if ((this._Print_copy != value))
				{
					this.OnPrint_copyChanging(value);
					this.SendPropertyChanging();
					this._Print_copy = value;
					this.SendPropertyChanged("Print_copy");
					this.OnPrint_copyChanged();
				}
			}
		}
		
		/// <summary>
		/// For a Nullable the != test is lifted: null compared with null counts as equal, so
		/// assigning null twice fires nothing, while null versus 5 counts as different and runs the
		/// full change sequence.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cashier_No", DbType="Int")]
		public System.Nullable<int> Cashier_No
		{
			get
			{
				return this._Cashier_No;
			}
			set
			{
				if ((this._Cashier_No != value))
				{
					this.OnCashier_NoChanging(value);
					this.SendPropertyChanging();
					this._Cashier_No = value;
					this.SendPropertyChanged("Cashier_No");
					this.OnCashier_NoChanged();
				}
			}
		}
		
		/// <summary>
		/// Second primary key column; through the association it corresponds to SlaveInv.POSNo.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_point_No", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int point_No
		{
			get
			{
				return this._point_No;
			}
			set
			{
				if ((this._point_No != value))
				{
					this.Onpoint_NoChanging(value);
					this.SendPropertyChanging();
					this._point_No = value;
					this.SendPropertyChanged("point_No");
					this.Onpoint_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Company_No", DbType="Int")]
		public System.Nullable<int> Company_No
		{
			get
			{
				return this._Company_No;
			}
			set
			{
				if ((this._Company_No != value))
				{
					this.OnCompany_NoChanging(value);
					this.SendPropertyChanging();
					this._Company_No = value;
					this.SendPropertyChanged("Company_No");
					this.OnCompany_NoChanged();
				}
			}
		}
		
		/// <summary>
		/// Third primary key column; through the association it corresponds to SlaveInv.BranchNo.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Branch_No", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int Branch_No
		{
			get
			{
				return this._Branch_No;
			}
			set
			{
				if ((this._Branch_No != value))
				{
					this.OnBranch_NoChanging(value);
					this.SendPropertyChanging();
					this._Branch_No = value;
					this.SendPropertyChanged("Branch_No");
					this.OnBranch_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Store_No", DbType="Int")]
		public System.Nullable<int> Store_No
		{
			get
			{
				return this._Store_No;
			}
			set
			{
				if ((this._Store_No != value))
				{
					this.OnStore_NoChanging(value);
					this.SendPropertyChanging();
					this._Store_No = value;
					this.SendPropertyChanged("Store_No");
					this.OnStore_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Customer_No", DbType="Int")]
		public System.Nullable<int> Customer_No
		{
			get
			{
				return this._Customer_No;
			}
			set
			{
				if ((this._Customer_No != value))
				{
					this.OnCustomer_NoChanging(value);
					this.SendPropertyChanging();
					this._Customer_No = value;
					this.SendPropertyChanged("Customer_No");
					this.OnCustomer_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Year", DbType="Int")]
		public System.Nullable<int> Year
		{
			get
			{
				return this._Year;
			}
			set
			{
				if ((this._Year != value))
				{
					this.OnYearChanging(value);
					this.SendPropertyChanging();
					this._Year = value;
					this.SendPropertyChanged("Year");
					this.OnYearChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_payment_type_No", DbType="Int")]
		public System.Nullable<int> payment_type_No
		{
			get
			{
				return this._payment_type_No;
			}
			set
			{
				if ((this._payment_type_No != value))
				{
					this.Onpayment_type_NoChanging(value);
					this.SendPropertyChanging();
					this._payment_type_No = value;
					this.SendPropertyChanged("payment_type_No");
					this.Onpayment_type_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Invoice_Status_No", DbType="Int")]
		public System.Nullable<int> Invoice_Status_No
		{
			get
			{
				return this._Invoice_Status_No;
			}
			set
			{
				if ((this._Invoice_Status_No != value))
				{
					this.OnInvoice_Status_NoChanging(value);
					this.SendPropertyChanging();
					this._Invoice_Status_No = value;
					this.SendPropertyChanged("Invoice_Status_No");
					this.OnInvoice_Status_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Delivery_Man_No", DbType="Int")]
		public System.Nullable<int> Delivery_Man_No
		{
			get
			{
				return this._Delivery_Man_No;
			}
			set
			{
				if ((this._Delivery_Man_No != value))
				{
					this.OnDelivery_Man_NoChanging(value);
					this.SendPropertyChanging();
					this._Delivery_Man_No = value;
					this.SendPropertyChanged("Delivery_Man_No");
					this.OnDelivery_Man_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Capten_No", DbType="Int")]
		public System.Nullable<int> Capten_No
		{
			get
			{
				return this._Capten_No;
			}
			set
			{
				if ((this._Capten_No != value))
				{
					this.OnCapten_NoChanging(value);
					this.SendPropertyChanging();
					this._Capten_No = value;
					this.SendPropertyChanged("Capten_No");
					this.OnCapten_NoChanged();
				}
			}
		}
		
		/// <summary>
		/// String != compares contents, not references, so assigning an equal string built
		/// elsewhere is a no-op; the NVarChar(50) length is not checked in this setter.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Tax_free_Card_No", DbType="NVarChar(50)")]
		public string Tax_free_Card_No
		{
			get
			{
				return this._Tax_free_Card_No;
			}
			set
			{
				if ((this._Tax_free_Card_No != value))
				{
					this.OnTax_free_Card_NoChanging(value);
					this.SendPropertyChanging();
					this._Tax_free_Card_No = value;
					this.SendPropertyChanged("Tax_free_Card_No");
					this.OnTax_free_Card_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Gift_Card_No", DbType="NVarChar(50)")]
		public string Gift_Card_No
		{
			get
			{
				return this._Gift_Card_No;
			}
			set
			{
				if ((this._Gift_Card_No != value))
				{
					this.OnGift_Card_NoChanging(value);
					this.SendPropertyChanging();
					this._Gift_Card_No = value;
					this.SendPropertyChanged("Gift_Card_No");
					this.OnGift_Card_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cheque_No", DbType="NVarChar(50)")]
		public string Cheque_No
		{
			get
			{
				return this._Cheque_No;
			}
			set
			{
				if ((this._Cheque_No != value))
				{
					this.OnCheque_NoChanging(value);
					this.SendPropertyChanging();
					this._Cheque_No = value;
					this.SendPropertyChanged("Cheque_No");
					this.OnCheque_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Delivery_Status_No", DbType="Int")]
		public System.Nullable<int> Delivery_Status_No
		{
			get
			{
				return this._Delivery_Status_No;
			}
			set
			{
				if ((this._Delivery_Status_No != value))
				{
					this.OnDelivery_Status_NoChanging(value);
					this.SendPropertyChanging();
					this._Delivery_Status_No = value;
					this.SendPropertyChanged("Delivery_Status_No");
					this.OnDelivery_Status_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Order_Type_No", DbType="Int")]
		public System.Nullable<int> Order_Type_No
		{
			get
			{
				return this._Order_Type_No;
			}
			set
			{
				if ((this._Order_Type_No != value))
				{
					this.OnOrder_Type_NoChanging(value);
					this.SendPropertyChanging();
					this._Order_Type_No = value;
					this.SendPropertyChanged("Order_Type_No");
					this.OnOrder_Type_NoChanged();
				}
			}
		}
		
		/// <summary>
		/// With double values, NaN never equals itself, so assigning NaN to a field that already
		/// holds NaN still counts as a change and raises both events each time.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Paid_Value", DbType="Float")]
		public System.Nullable<double> Paid_Value
		{
			get
			{
				return this._Paid_Value;
			}
			set
			{
				if ((this._Paid_Value != value))
				{
					this.OnPaid_ValueChanging(value);
					this.SendPropertyChanging();
					this._Paid_Value = value;
					this.SendPropertyChanged("Paid_Value");
					this.OnPaid_ValueChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Payment_Value", DbType="Float")]
		public System.Nullable<double> Payment_Value
		{
			get
			{
				return this._Payment_Value;
			}
			set
			{
				if ((this._Payment_Value != value))
				{
					this.OnPayment_ValueChanging(value);
					this.SendPropertyChanging();
					this._Payment_Value = value;
					this.SendPropertyChanged("Payment_Value");
					this.OnPayment_ValueChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReservationTable_ID", DbType="NVarChar(50)")]
		public string ReservationTable_ID
		{
			get
			{
				return this._ReservationTable_ID;
			}
			set
			{
				if ((this._ReservationTable_ID != value))
				{
					this.OnReservationTable_IDChanging(value);
					this.SendPropertyChanging();
					this._ReservationTable_ID = value;
					this.SendPropertyChanged("ReservationTable_ID");
					this.OnReservationTable_IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CardType", DbType="TinyInt")]
		public System.Nullable<byte> CardType
		{
			get
			{
				return this._CardType;
			}
			set
			{
				if ((this._CardType != value))
				{
					this.OnCardTypeChanging(value);
					this.SendPropertyChanging();
					this._CardType = value;
					this.SendPropertyChanged("CardType");
					this.OnCardTypeChanged();
				}
			}
		}
		
		/// <summary>
		/// Decimal equality ignores trailing zeros, so assigning 1.00m when 1.0m is stored is
		/// treated as no change and raises nothing.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PointValue", DbType="Decimal(18,3)")]
		public System.Nullable<decimal> PointValue
		{
			get
			{
				return this._PointValue;
			}
			set
			{
				if ((this._PointValue != value))
				{
					this.OnPointValueChanging(value);
					this.SendPropertyChanging();
					this._PointValue = value;
					this.SendPropertyChanged("PointValue");
					this.OnPointValueChanged();
				}
			}
		}
		
		/// <summary>
		/// A Bit column mapped to bool? has three states: true, false and null, where null is a
		/// database null and is distinct from false.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReturnToOrderScreen1", DbType="Bit")]
		public System.Nullable<bool> ReturnToOrderScreen1
		{
			get
			{
				return this._ReturnToOrderScreen1;
			}
			set
			{
				if ((this._ReturnToOrderScreen1 != value))
				{
					this.OnReturnToOrderScreen1Changing(value);
					this.SendPropertyChanging();
					this._ReturnToOrderScreen1 = value;
					this.SendPropertyChanged("ReturnToOrderScreen1");
					this.OnReturnToOrderScreen1Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReturnToOrderScreen2", DbType="Bit")]
		public System.Nullable<bool> ReturnToOrderScreen2
		{
			get
			{
				return this._ReturnToOrderScreen2;
			}
			set
			{
				if ((this._ReturnToOrderScreen2 != value))
				{
					this.OnReturnToOrderScreen2Changing(value);
					this.SendPropertyChanging();
					this._ReturnToOrderScreen2 = value;
					this.SendPropertyChanged("ReturnToOrderScreen2");
					this.OnReturnToOrderScreen2Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReturnToOrderScreen3", DbType="Bit")]
		public System.Nullable<bool> ReturnToOrderScreen3
		{
			get
			{
				return this._ReturnToOrderScreen3;
			}
			set
			{
				if ((this._ReturnToOrderScreen3 != value))
				{
					this.OnReturnToOrderScreen3Changing(value);
					this.SendPropertyChanging();
					this._ReturnToOrderScreen3 = value;
					this.SendPropertyChanged("ReturnToOrderScreen3");
					this.OnReturnToOrderScreen3Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReturnToOrderScreen4", DbType="Bit")]
		public System.Nullable<bool> ReturnToOrderScreen4
		{
			get
			{
				return this._ReturnToOrderScreen4;
			}
			set
			{
				if ((this._ReturnToOrderScreen4 != value))
				{
					this.OnReturnToOrderScreen4Changing(value);
					this.SendPropertyChanging();
					this._ReturnToOrderScreen4 = value;
					this.SendPropertyChanged("ReturnToOrderScreen4");
					this.OnReturnToOrderScreen4Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReturnToOrderScreen5", DbType="Bit")]
		public System.Nullable<bool> ReturnToOrderScreen5
		{
			get
			{
				return this._ReturnToOrderScreen5;
			}
			set
			{
				if ((this._ReturnToOrderScreen5 != value))
				{
					this.OnReturnToOrderScreen5Changing(value);
					this.SendPropertyChanging();
					this._ReturnToOrderScreen5 = value;
					this.SendPropertyChanged("ReturnToOrderScreen5");
					this.OnReturnToOrderScreen5Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReturnToOrderScreen6", DbType="Bit")]
		public System.Nullable<bool> ReturnToOrderScreen6
		{
			get
			{
				return this._ReturnToOrderScreen6;
			}
			set
			{
				if ((this._ReturnToOrderScreen6 != value))
				{
					this.OnReturnToOrderScreen6Changing(value);
					this.SendPropertyChanging();
					this._ReturnToOrderScreen6 = value;
					this.SendPropertyChanged("ReturnToOrderScreen6");
					this.OnReturnToOrderScreen6Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable Int column; follows the same compare, notify, store sequence as the other
		/// columns.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_waterID", DbType="Int")]
		public System.Nullable<int> waterID
		{
			get
			{
				return this._waterID;
			}
			set
			{
				if ((this._waterID != value))
				{
					this.OnwaterIDChanging(value);
					this.SendPropertyChanging();
					this._waterID = value;
					this.SendPropertyChanged("waterID");
					this.OnwaterIDChanged();
				}
			}
		}
		
		/// <summary>
		/// Mapped to NVarChar(15); the setter does not shorten or check longer strings.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_CarNumber", DbType="NVarChar(15)")]
		public string Cust_CarNumber
		{
			get
			{
				return this._Cust_CarNumber;
			}
			set
			{
				if ((this._Cust_CarNumber != value))
				{
					this.OnCust_CarNumberChanging(value);
					this.SendPropertyChanging();
					this._Cust_CarNumber = value;
					this.SendPropertyChanged("Cust_CarNumber");
					this.OnCust_CarNumberChanged();
				}
			}
		}
		
		/// <summary>
		/// Same double comparison rule as Paid_Value applies, including the NaN case.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CarOdometer", DbType="Float")]
		public System.Nullable<double> CarOdometer
		{
			get
			{
				return this._CarOdometer;
			}
			set
			{
				if ((this._CarOdometer != value))
				{
					this.OnCarOdometerChanging(value);
					this.SendPropertyChanging();
					this._CarOdometer = value;
					this.SendPropertyChanged("CarOdometer");
					this.OnCarOdometerChanged();
				}
			}
		}
		
		/// <summary>
		/// The key lists pair up by position: Invoice_No with Inv_No, point_No with POSNo and
		/// Branch_No with BranchNo, so a SlaveInv belongs here only when all three values match.
		/// </summary>
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="MasterInvoice_SlaveInv", Storage="_SlaveInvs", ThisKey="Invoice_No,point_No,Branch_No", OtherKey="Inv_No,POSNo,BranchNo")]
		public EntitySet<SlaveInv> SlaveInvs
		{
			get
			{
				return this._SlaveInvs;
			}
			set
			{
				// Assign replaces the set's contents with the given items rather than swapping in
				// a new collection, and the set's attach and detach callbacks run for the items it
				// adds and removes.
				this._SlaveInvs.Assign(value);
			}
		}
		
		/// <summary>
		/// Declared with the same three key pairs as SlaveInvs but under its own association name,
		/// so the two collections are tracked as separate relationships.
		/// </summary>
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="MasterInvoice_SlaveInv1", Storage="_SlaveInvs1", ThisKey="Invoice_No,point_No,Branch_No", OtherKey="Inv_No,POSNo,BranchNo")]
		public EntitySet<SlaveInv> SlaveInvs1
		{
			get
			{
				return this._SlaveInvs1;
			}
			set
			{
				this._SlaveInvs1.Assign(value);
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Guards against having no subscribers; when LINQ to SQL tracks this entity it listens
		/// here to learn that the object is about to change.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Unlike the changing notification, this builds new args on each call so listeners learn
		/// which property changed.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
		
		/// <summary>
		/// Runs when a SlaveInv is added to SlaveInvs; PropertyChanging is raised first so this
		/// invoice is recorded as changing before the item's back-reference is set to this invoice.
		/// </summary>
		private void attach_SlaveInvs(SlaveInv entity)
		{
			this.SendPropertyChanging();
			entity.MasterInvoice = this;
		}
		
		/// <summary>
		/// Runs when a SlaveInv leaves SlaveInvs; clearing entity.MasterInvoice unlinks the item
		/// from this invoice on its side as well.
		/// </summary>
		private void detach_SlaveInvs(SlaveInv entity)
		{
			this.SendPropertyChanging();
			entity.MasterInvoice = null;
		}
		
		/// <summary>
		/// Same as attach_SlaveInvs but for the SlaveInvs1 collection, so it sets MasterInvoice1
		/// and leaves the item's MasterInvoice reference untouched.
		/// </summary>
		private void attach_SlaveInvs1(SlaveInv entity)
		{
			this.SendPropertyChanging();
			entity.MasterInvoice1 = this;
		}
		
		/// <summary>
		/// Counterpart of detach_SlaveInvs for SlaveInvs1; clears only MasterInvoice1 on the
		/// removed item.
		/// </summary>
		private void detach_SlaveInvs1(SlaveInv entity)
		{
			this.SendPropertyChanging();
			entity.MasterInvoice1 = null;
		}
	}
}
