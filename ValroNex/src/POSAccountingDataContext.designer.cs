#pragma warning disable 1591

namespace ValroNex
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.SettingAccount")]
	public class SettingAccount : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private System.Nullable<int> _CashAccount;
		
		private System.Nullable<int> _SalesAccount;
		
		private System.Nullable<int> _PurchaseAccount;
		
		private System.Nullable<int> _RSalesAccount;
		
		private System.Nullable<int> _RPurchaseAccount;
		
		private System.Nullable<int> _CustomersAccount;
		
		private System.Nullable<int> _Tax0;
		
		private System.Nullable<int> _Suppliers;
		
		private System.Nullable<int> _Tax4;
		
		private System.Nullable<int> _Discount;
		
		private System.Nullable<int> _Tax8;
		
		private System.Nullable<int> _Services;
		
		private System.Nullable<int> _Tax16;
		
		private System.Nullable<int> _Cards;
		
		private System.Nullable<int> _Vtinv;
		
		private System.Nullable<int> _VtP;
		
		private System.Nullable<int> _VtRinv;
		
		private System.Nullable<int> _VtRP;
		
		private System.Nullable<int> _VtRecipt;
		
		private System.Nullable<int> _VtPay;
		
		private System.Nullable<int> _BranchNo;
		
		private System.Nullable<int> _OutPurchase;

		public SettingAccount()
		{
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.OnInsert, DbType="Int NOT NULL IDENTITY", IsPrimaryKey=true, IsDbGenerated=true)]
		public int ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				if ((this._ID != value))
				{
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CashAccount", DbType="Int")]
		public System.Nullable<int> CashAccount
		{
			get
			{
				return this._CashAccount;
			}
			set
			{
				if ((this._CashAccount != value))
				{
					this.SendPropertyChanging();
					this._CashAccount = value;
					this.SendPropertyChanged("CashAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_SalesAccount", DbType="Int")]
		public System.Nullable<int> SalesAccount
		{
			get
			{
				return this._SalesAccount;
			}
			set
			{
				if ((this._SalesAccount != value))
				{
					this.SendPropertyChanging();
					this._SalesAccount = value;
					this.SendPropertyChanged("SalesAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PurchaseAccount", DbType="Int")]
		public System.Nullable<int> PurchaseAccount
		{
			get
			{
				return this._PurchaseAccount;
			}
			set
			{
				if ((this._PurchaseAccount != value))
				{
					this.SendPropertyChanging();
					this._PurchaseAccount = value;
					this.SendPropertyChanged("PurchaseAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_RSalesAccount", DbType="Int")]
		public System.Nullable<int> RSalesAccount
		{
			get
			{
				return this._RSalesAccount;
			}
			set
			{
				if ((this._RSalesAccount != value))
				{
					this.SendPropertyChanging();
					this._RSalesAccount = value;
					this.SendPropertyChanged("RSalesAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_RPurchaseAccount", DbType="Int")]
		public System.Nullable<int> RPurchaseAccount
		{
			get
			{
				return this._RPurchaseAccount;
			}
			set
			{
				if ((this._RPurchaseAccount != value))
				{
					this.SendPropertyChanging();
					this._RPurchaseAccount = value;
					this.SendPropertyChanged("RPurchaseAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CustomersAccount", DbType="Int")]
		public System.Nullable<int> CustomersAccount
		{
			get
			{
				return this._CustomersAccount;
			}
			set
			{
				if ((this._CustomersAccount != value))
				{
					this.SendPropertyChanging();
					this._CustomersAccount = value;
					this.SendPropertyChanged("CustomersAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Tax0", DbType="Int")]
		public System.Nullable<int> Tax0
		{
			get
			{
				return this._Tax0;
			}
			set
			{
				if ((this._Tax0 != value))
				{
					this.SendPropertyChanging();
					this._Tax0 = value;
					this.SendPropertyChanged("Tax0");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Suppliers", DbType="Int")]
		public System.Nullable<int> Suppliers
		{
			get
			{
				return this._Suppliers;
			}
			set
			{
				if ((this._Suppliers != value))
				{
					this.SendPropertyChanging();
					this._Suppliers = value;
					this.SendPropertyChanged("Suppliers");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Tax4", DbType="Int")]
		public System.Nullable<int> Tax4
		{
			get
			{
				return this._Tax4;
			}
			set
			{
				if ((this._Tax4 != value))
				{
					this.SendPropertyChanging();
					this._Tax4 = value;
					this.SendPropertyChanged("Tax4");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Discount", DbType="Int")]
		public System.Nullable<int> Discount
		{
			get
			{
				return this._Discount;
			}
			set
			{
				if ((this._Discount != value))
				{
					this.SendPropertyChanging();
					this._Discount = value;
					this.SendPropertyChanged("Discount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Tax8", DbType="Int")]
		public System.Nullable<int> Tax8
		{
			get
			{
				return this._Tax8;
			}
			set
			{
				if ((this._Tax8 != value))
				{
					this.SendPropertyChanging();
					this._Tax8 = value;
					this.SendPropertyChanged("Tax8");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Services", DbType="Int")]
		public System.Nullable<int> Services
		{
			get
			{
				return this._Services;
			}
			set
			{
				if ((this._Services != value))
				{
					this.SendPropertyChanging();
					this._Services = value;
					this.SendPropertyChanged("Services");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Tax16", DbType="Int")]
		public System.Nullable<int> Tax16
		{
			get
			{
				return this._Tax16;
			}
			set
			{
				if ((this._Tax16 != value))
				{
					this.SendPropertyChanging();
					this._Tax16 = value;
					this.SendPropertyChanged("Tax16");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cards", DbType="Int")]
		public System.Nullable<int> Cards
		{
			get
			{
				return this._Cards;
			}
			set
			{
				if ((this._Cards != value))
				{
					this.SendPropertyChanging();
					this._Cards = value;
					this.SendPropertyChanged("Cards");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Vtinv", DbType="Int")]
		public System.Nullable<int> Vtinv
		{
			get
			{
				return this._Vtinv;
			}
			set
			{
				if ((this._Vtinv != value))
				{
					this.SendPropertyChanging();
					this._Vtinv = value;
					this.SendPropertyChanged("Vtinv");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_VtP", DbType="Int")]
		public System.Nullable<int> VtP
		{
			get
			{
				return this._VtP;
			}
			set
			{
				if ((this._VtP != value))
				{
					this.SendPropertyChanging();
					this._VtP = value;
					this.SendPropertyChanged("VtP");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_VtRinv", DbType="Int")]
		public System.Nullable<int> VtRinv
		{
			get
			{
				return this._VtRinv;
			}
			set
			{
				if ((this._VtRinv != value))
				{
					this.SendPropertyChanging();
					this._VtRinv = value;
					this.SendPropertyChanged("VtRinv");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_VtRP", DbType="Int")]
		public System.Nullable<int> VtRP
		{
			get
			{
				return this._VtRP;
			}
			set
			{
				if ((this._VtRP != value))
				{
					this.SendPropertyChanging();
					this._VtRP = value;
					this.SendPropertyChanged("VtRP");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_VtRecipt", DbType="Int")]
		public System.Nullable<int> VtRecipt
		{
			get
			{
				return this._VtRecipt;
			}
			set
			{
				if ((this._VtRecipt != value))
				{
					this.SendPropertyChanging();
					this._VtRecipt = value;
					this.SendPropertyChanged("VtRecipt");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_VtPay", DbType="Int")]
		public System.Nullable<int> VtPay
		{
			get
			{
				return this._VtPay;
			}
			set
			{
				if ((this._VtPay != value))
				{
					this.SendPropertyChanging();
					this._VtPay = value;
					this.SendPropertyChanged("VtPay");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BranchNo", DbType="Int")]
		public System.Nullable<int> BranchNo
		{
			get
			{
				return this._BranchNo;
			}
			set
			{
				if ((this._BranchNo != value))
				{
					this.SendPropertyChanging();
					this._BranchNo = value;
					this.SendPropertyChanged("BranchNo");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_OutPurchase", DbType="Int")]
		public System.Nullable<int> OutPurchase
		{
			get
			{
				return this._OutPurchase;
			}
			set
			{
				if ((this._OutPurchase != value))
				{
					this.SendPropertyChanging();
					this._OutPurchase = value;
					this.SendPropertyChanged("OutPurchase");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
	
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.Tbl_PurchaseTrans")]
	public class Tbl_PurchaseTran
	{
		
		private System.Nullable<int> _PurchaseNo;
		
		private System.Nullable<int> _Vo_no;
		
		private System.Nullable<int> _VtP;

		public Tbl_PurchaseTran()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PurchaseNo", DbType="Int")]
		public System.Nullable<int> PurchaseNo
		{
			get
			{
				return this._PurchaseNo;
			}
			set
			{
				if ((this._PurchaseNo != value))
				{
					this._PurchaseNo = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Vo_no", DbType="Int")]
		public System.Nullable<int> Vo_no
		{
			get
			{
				return this._Vo_no;
			}
			set
			{
				if ((this._Vo_no != value))
				{
					this._Vo_no = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_VtP", DbType="Int")]
		public System.Nullable<int> VtP
		{
			get
			{
				return this._VtP;
			}
			set
			{
				if ((this._VtP != value))
				{
					this._VtP = value;
				}
			}
		}
	}
}
#pragma warning restore 1591
