#pragma warning disable 1591

namespace ValroNex
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.MasterReturnsProduct")]
	public class MasterReturnsProduct : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _Master_No;
		
		private System.DateTime _Return_Date;
		
		private System.DateTime _Return_Time;
		
		private System.Nullable<int> _Cashier_No;
		
		private int _point_No;
		
		private System.Nullable<int> _Company_No;
		
		private int _Branch_No;
		
		private System.Nullable<int> _Store_No;
		
		private System.Nullable<int> _ReferanceInvoiceNo;
		
		private System.Nullable<int> _CustomerNo;
		
		private System.Nullable<byte> _PayType;
		
		private System.Nullable<byte> _CardType;
		
		private EntitySet<SlaveReturnsProduct> _SlaveReturnsProducts;
		
		public MasterReturnsProduct()
		{
			this._SlaveReturnsProducts = new EntitySet<SlaveReturnsProduct>(new Action<SlaveReturnsProduct>(this.attach_SlaveReturnsProducts), new Action<SlaveReturnsProduct>(this.detach_SlaveReturnsProducts));
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Master_No", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int Master_No
		{
			get
			{
				return this._Master_No;
			}
			set
			{
				if ((this._Master_No != value))
				{
					this.SendPropertyChanging();
					this._Master_No = value;
					this.SendPropertyChanged("Master_No");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Return_Date", DbType="Date NOT NULL")]
		public System.DateTime Return_Date
		{
			get
			{
				return this._Return_Date;
			}
			set
			{
				if ((this._Return_Date != value))
				{
					this.SendPropertyChanging();
					this._Return_Date = value;
					this.SendPropertyChanged("Return_Date");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Return_Time", DbType="DateTime NOT NULL")]
		public System.DateTime Return_Time
		{
			get
			{
				return this._Return_Time;
			}
			set
			{
				if ((this._Return_Time != value))
				{
					this.SendPropertyChanging();
					this._Return_Time = value;
					this.SendPropertyChanged("Return_Time");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._Cashier_No = value;
					this.SendPropertyChanged("Cashier_No");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._point_No = value;
					this.SendPropertyChanged("point_No");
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
					this.SendPropertyChanging();
					this._Company_No = value;
					this.SendPropertyChanged("Company_No");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._Branch_No = value;
					this.SendPropertyChanged("Branch_No");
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
					this.SendPropertyChanging();
					this._Store_No = value;
					this.SendPropertyChanged("Store_No");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ReferanceInvoiceNo", DbType="Int")]
		public System.Nullable<int> ReferanceInvoiceNo
		{
			get
			{
				return this._ReferanceInvoiceNo;
			}
			set
			{
				if ((this._ReferanceInvoiceNo != value))
				{
					this.SendPropertyChanging();
					this._ReferanceInvoiceNo = value;
					this.SendPropertyChanged("ReferanceInvoiceNo");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CustomerNo", DbType="Int")]
		public System.Nullable<int> CustomerNo
		{
			get
			{
				return this._CustomerNo;
			}
			set
			{
				if ((this._CustomerNo != value))
				{
					this.SendPropertyChanging();
					this._CustomerNo = value;
					this.SendPropertyChanged("CustomerNo");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PayType", DbType="TinyInt")]
		public System.Nullable<byte> PayType
		{
			get
			{
				return this._PayType;
			}
			set
			{
				if ((this._PayType != value))
				{
					this.SendPropertyChanging();
					this._PayType = value;
					this.SendPropertyChanged("PayType");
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
					this.SendPropertyChanging();
					this._CardType = value;
					this.SendPropertyChanged("CardType");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="MasterReturnsProduct_SlaveReturnsProduct", Storage="_SlaveReturnsProducts", ThisKey="Master_No,point_No,Branch_No", OtherKey="Slave_No,PosNo,BranchNo")]
		public EntitySet<SlaveReturnsProduct> SlaveReturnsProducts
		{
			get
			{
				return this._SlaveReturnsProducts;
			}
			set
			{
				this._SlaveReturnsProducts.Assign(value);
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
		
		private void attach_SlaveReturnsProducts(SlaveReturnsProduct entity)
		{
			this.SendPropertyChanging();
			entity.MasterReturnsProduct = this;
		}
		
		private void detach_SlaveReturnsProducts(SlaveReturnsProduct entity)
		{
			this.SendPropertyChanging();
			entity.MasterReturnsProduct = null;
		}
	}
}
#pragma warning restore 1591
