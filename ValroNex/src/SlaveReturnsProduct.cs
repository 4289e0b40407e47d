/*
 * Maps one row of the dbo.SlaveReturnsProduct table to an object that LINQ to SQL can load, track
 * and save, and links it to its owning MasterReturnsProduct row. Every column setter follows the
 * same pattern: it returns early when the value is unchanged, and otherwise runs the partial
 * Changing hook, raises PropertyChanging, stores the value, raises PropertyChanged with the
 * property name and runs the Changed hook. Three of the four primary-key columns also form the
 * foreign key to the master. The MasterReturnsProduct setter keeps those three in step, and their
 * own setters refuse changes once a master is loaded or assigned.
 */
namespace ValroNex
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Collections.Generic;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.SlaveReturnsProduct")]
	public partial class SlaveReturnsProduct : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared instance with an empty property name is passed on every PropertyChanging
		/// raise, so listeners learn that this row is about to change but not which property; only
		/// PropertyChanged carries the name.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// _Slave_No, _PosNo and _BranchNo hold key columns that double as the foreign key to the
		/// master row; the association setter writes them directly and bypasses their property
		/// setters.
		/// </summary>
		private int _Slave_No;
		
		private int _PosNo;
		
		private int _BranchNo;
		
		private string _Item_Barcode;
		
		private System.Nullable<double> _Unit_Price;
		
		private System.Nullable<double> _Qty;
		
		private System.Nullable<double> _Item_Cost;
		
		private System.Nullable<double> _Discount_Per;
		
		private System.Nullable<double> _Tax_Per;
		
		private System.Nullable<bool> _serial;
		
		private string _Ptoducts_Desc;
		
		private System.Nullable<double> _Service_Per;
		
		private System.Nullable<int> _Sub_Cat_ID;
		
		private System.Nullable<double> _Sell_Price;
		
		/// <summary>
		/// _IndexRow is the fourth primary-key column and is not part of the foreign key, so it
		/// stays settable after a master is attached.
		/// </summary>
		private int _IndexRow;
		
		private System.Nullable<double> _OfferPrice;
		
		private System.Nullable<double> _OfferQty;
		
		/// <summary>
		/// Holds the reference to the owning master row; its HasLoadedOrAssignedValue flag is what
		/// locks the three foreign-key setters.
		/// </summary>
		private EntityRef<MasterReturnsProduct> _MasterReturnsProduct;
		
		/// <summary>
		/// Each Changing hook receives the new value while the old one is still stored, and each
		/// Changed hook runs after PropertyChanged; a partial method with no implementation is a
		/// no-op, and its call arguments are not evaluated.
		/// </summary>
		partial void OnCreated();
		partial void OnSlave_NoChanging(int value);
		partial void OnSlave_NoChanged();
		partial void OnPosNoChanging(int value);
		partial void OnPosNoChanged();
		partial void OnBranchNoChanging(int value);
		partial void OnBranchNoChanged();
		partial void OnItem_BarcodeChanging(string value);
		partial void OnItem_BarcodeChanged();
		partial void OnUnit_PriceChanging(System.Nullable<double> value);
		partial void OnUnit_PriceChanged();
		partial void OnQtyChanging(System.Nullable<double> value);
		partial void OnQtyChanged();
		partial void OnItem_CostChanging(System.Nullable<double> value);
		partial void OnItem_CostChanged();
		partial void OnDiscount_PerChanging(System.Nullable<double> value);
		partial void OnDiscount_PerChanged();
		partial void OnTax_PerChanging(System.Nullable<double> value);
		partial void OnTax_PerChanged();
		partial void OnserialChanging(System.Nullable<bool> value);
		partial void OnserialChanged();
		partial void OnPtoducts_DescChanging(string value);
		partial void OnPtoducts_DescChanged();
		partial void OnService_PerChanging(System.Nullable<double> value);
		partial void OnService_PerChanged();
		partial void OnSub_Cat_IDChanging(System.Nullable<int> value);
		partial void OnSub_Cat_IDChanged();
		partial void OnSell_PriceChanging(System.Nullable<double> value);
		partial void OnSell_PriceChanged();
		partial void OnIndexRowChanging(int value);
		partial void OnIndexRowChanged();
		partial void OnOfferPriceChanging(System.Nullable<double> value);
		partial void OnOfferPriceChanged();
		partial void OnOfferQtyChanging(System.Nullable<double> value);
		partial void OnOfferQtyChanged();
		
		/// <summary>
		/// Starts with no master loaded or assigned, so the key setters are open until a master is
		/// set; OnCreated runs after the reference is initialised.
		/// </summary>
		public SlaveReturnsProduct()
		{
			this._MasterReturnsProduct = default(EntityRef<MasterReturnsProduct>);
			OnCreated();
		}
		
		/// <summary>
		/// Part of the four-column primary key (Slave_No, PosNo, BranchNo, IndexRow) and paired
		/// with the master's Master_No in the foreign key.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Slave_No", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int Slave_No
		{
			get
			{
				return this._Slave_No;
			}
			set
			{
				// Equal values return with no side effects, so reassigning the current key never
				// trips the foreign-key check below.
				if ((this._Slave_No != value))
				{
					// Once a master is loaded or assigned, the key must change through the
					// MasterReturnsProduct property; the throw comes before any hook or event, so
					// nothing is raised and the field is left untouched.
					if (this._MasterReturnsProduct.HasLoadedOrAssignedValue)
					{
						throw new System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException();
					}
					// The Changing hook and PropertyChanging run while the old value is still
					// stored, so a change tracker listening to PropertyChanging can capture it
					// before the write.
					this.OnSlave_NoChanging(value);
					this.SendPropertyChanging();
					this._Slave_No = value;
					this.SendPropertyChanged("Slave_No");
					this.OnSlave_NoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PosNo", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int PosNo
		{
			get
			{
				return this._PosNo;
			}
			set
			{
				if ((this._PosNo != value))
				{
					// Same foreign-key guard as Slave_No; PosNo pairs with the master's point_No.
					if (this._MasterReturnsProduct.HasLoadedOrAssignedValue)
					{
						throw new System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException();
					}
					this.OnPosNoChanging(value);
					this.SendPropertyChanging();
					this._PosNo = value;
					this.SendPropertyChanged("PosNo");
					this.OnPosNoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BranchNo", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int BranchNo
		{
			get
			{
				return this._BranchNo;
			}
			set
			{
				if ((this._BranchNo != value))
				{
					// Same guard again; BranchNo pairs with the master's Branch_No.
					if (this._MasterReturnsProduct.HasLoadedOrAssignedValue)
					{
						throw new System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException();
					}
					this.OnBranchNoChanging(value);
					this.SendPropertyChanging();
					this._BranchNo = value;
					this.SendPropertyChanged("BranchNo");
					this.OnBranchNoChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Item_Barcode", DbType="NVarChar(50)")]
		public string Item_Barcode
		{
			get
			{
				return this._Item_Barcode;
			}
			set
			{
				// String != compares contents, so assigning an equal string is ignored; the
				// NVarChar(50) length is not checked here.
				if ((this._Item_Barcode != value))
				{
					this.OnItem_BarcodeChanging(value);
					this.SendPropertyChanging();
					this._Item_Barcode = value;
					this.SendPropertyChanged("Item_Barcode");
					this.OnItem_BarcodeChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Unit_Price", DbType="Float")]
		public System.Nullable<double> Unit_Price
		{
			get
			{
				return this._Unit_Price;
			}
			set
			{
				// Lifted nullable comparison: null against null counts as equal and null against a
				// number as different; NaN never equals itself, so assigning NaN again still
				// raises both events.
				if ((this._Unit_Price != value))
				{
					this.OnUnit_PriceChanging(value);
					this.SendPropertyChanging();
					this._Unit_Price = value;
					this.SendPropertyChanged("Unit_Price");
					this.OnUnit_PriceChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Qty", DbType="Float")]
		public System.Nullable<double> Qty
		{
			get
			{
				return this._Qty;
			}
			set
			{
				if ((this._Qty != value))
				{
					this.OnQtyChanging(value);
					this.SendPropertyChanging();
					this._Qty = value;
					this.SendPropertyChanged("Qty");
					this.OnQtyChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Item_Cost", DbType="Float")]
		public System.Nullable<double> Item_Cost
		{
			get
			{
				return this._Item_Cost;
			}
			set
			{
				if ((this._Item_Cost != value))
				{
					this.OnItem_CostChanging(value);
					this.SendPropertyChanging();
					this._Item_Cost = value;
					this.SendPropertyChanged("Item_Cost");
					this.OnItem_CostChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Discount_Per", DbType="Float")]
		public System.Nullable<double> Discount_Per
		{
			get
			{
				return this._Discount_Per;
			}
			set
			{
				if ((this._Discount_Per != value))
				{
					this.OnDiscount_PerChanging(value);
					this.SendPropertyChanging();
					this._Discount_Per = value;
					this.SendPropertyChanged("Discount_Per");
					this.OnDiscount_PerChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Tax_Per", DbType="Float")]
		public System.Nullable<double> Tax_Per
		{
			get
			{
				return this._Tax_Per;
			}
			set
			{
				if ((this._Tax_Per != value))
				{
					this.OnTax_PerChanging(value);
					this.SendPropertyChanging();
					this._Tax_Per = value;
					this.SendPropertyChanged("Tax_Per");
					this.OnTax_PerChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_serial", DbType="Bit")]
		public System.Nullable<bool> serial
		{
			get
			{
				return this._serial;
			}
			set
			{
				if ((this._serial != value))
				{
					this.OnserialChanging(value);
					this.SendPropertyChanging();
					this._serial = value;
					this.SendPropertyChanged("serial");
					this.OnserialChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Ptoducts_Desc", DbType="NVarChar(100)")]
		public string Ptoducts_Desc
		{
			get
			{
				return this._Ptoducts_Desc;
			}
			set
			{
				if ((this._Ptoducts_Desc != value))
				{
					this.OnPtoducts_DescChanging(value);
					this.SendPropertyChanging();
					this._Ptoducts_Desc = value;
					this.SendPropertyChanged("Ptoducts_Desc");
					this.OnPtoducts_DescChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Service_Per", DbType="Float")]
		public System.Nullable<double> Service_Per
		{
			get
			{
				return this._Service_Per;
			}
			set
			{
				if ((this._Service_Per != value))
				{
					this.OnService_PerChanging(value);
					this.SendPropertyChanging();
					this._Service_Per = value;
					this.SendPropertyChanged("Service_Per");
					this.OnService_PerChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sub_Cat_ID", DbType="Int")]
		public System.Nullable<int> Sub_Cat_ID
		{
			get
			{
				return this._Sub_Cat_ID;
			}
			set
			{
				if ((this._Sub_Cat_ID != value))
				{
					this.OnSub_Cat_IDChanging(value);
					this.SendPropertyChanging();
					this._Sub_Cat_ID = value;
					this.SendPropertyChanged("Sub_Cat_ID");
					this.OnSub_Cat_IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sell_Price", DbType="Float")]
		public System.Nullable<double> Sell_Price
		{
			get
			{
				return this._Sell_Price;
			}
			set
			{
				if ((this._Sell_Price != value))
				{
					this.OnSell_PriceChanging(value);
					this.SendPropertyChanging();
					this._Sell_Price = value;
					this.SendPropertyChanged("Sell_Price");
					this.OnSell_PriceChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_IndexRow", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int IndexRow
		{
			get
			{
				return this._IndexRow;
			}
			set
			{
				// Unlike the other three key setters, this one has no foreign-key guard, because
				// IndexRow is not in the association's ThisKey list.
				if ((this._IndexRow != value))
				{
					this.OnIndexRowChanging(value);
					this.SendPropertyChanging();
					this._IndexRow = value;
					this.SendPropertyChanged("IndexRow");
					this.OnIndexRowChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_OfferPrice", DbType="Float")]
		public System.Nullable<double> OfferPrice
		{
			get
			{
				return this._OfferPrice;
			}
			set
			{
				if ((this._OfferPrice != value))
				{
					this.OnOfferPriceChanging(value);
					this.SendPropertyChanging();
					this._OfferPrice = value;
					this.SendPropertyChanged("OfferPrice");
					this.OnOfferPriceChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_OfferQty", DbType="Float")]
		public System.Nullable<double> OfferQty
		{
			get
			{
				return this._OfferQty;
			}
			set
			{
				if ((this._OfferQty != value))
				{
					this.OnOfferQtyChanging(value);
					this.SendPropertyChanging();
					this._OfferQty = value;
					this.SendPropertyChanged("OfferQty");
					this.OnOfferQtyChanged();
				}
			}
		}
		
		/// <summary>
		/// ThisKey and OtherKey pair columns by position: Slave_No with Master_No, PosNo with
		/// point_No, BranchNo with Branch_No. DeleteOnNull makes setting this property to null mark
		/// the row for deletion on the next SubmitChanges.
		/// </summary>
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="MasterReturnsProduct_SlaveReturnsProduct", Storage="_MasterReturnsProduct", ThisKey="Slave_No,PosNo,BranchNo", OtherKey="Master_No,point_No,Branch_No", IsForeignKey=true, DeleteOnNull=true, DeleteRule="CASCADE")]
		public MasterReturnsProduct MasterReturnsProduct
		{
			get
			{
				return this._MasterReturnsProduct.Entity;
			}
			set
			{
				MasterReturnsProduct previousValue = this._MasterReturnsProduct.Entity;
				// Also proceeds when the reference has never been loaded or assigned, so assigning
				// null to an untouched reference still runs and marks it as assigned.
				if (((previousValue != value) 
							|| (this._MasterReturnsProduct.HasLoadedOrAssignedValue == false)))
				{
					// This single PropertyChanging covers the whole update, including the three
					// key fields written below without events of their own.
					this.SendPropertyChanging();
					if ((previousValue != null))
					{
						// The reference is cleared before the row is removed from the old master's
						// collection, so during that removal this row no longer points at the old
						// master.
						this._MasterReturnsProduct.Entity = null;
						previousValue.SlaveReturnsProducts.Remove(this);
					}
					this._MasterReturnsProduct.Entity = value;
					if ((value != null))
					{
						// Adding the row to the new master's collection keeps both sides of the
						// relation in step. The key is then copied from the master: a master with
						// Master_No 12, point_No 3 and Branch_No 1 gives Slave_No 12, PosNo 3 and
						// BranchNo 1.
						value.SlaveReturnsProducts.Add(this);
						this._Slave_No = value.Master_No;
						this._PosNo = value.point_No;
						this._BranchNo = value.Branch_No;
					}
					else
					{
						// Detaching resets the three foreign-key columns to 0, while IndexRow
						// keeps its value.
						this._Slave_No = default(int);
						this._PosNo = default(int);
						this._BranchNo = default(int);
					}
					this.SendPropertyChanged("MasterReturnsProduct");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Called before every field write; when there are no subscribers, the null check skips the
		/// call.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Allocates fresh event args on each call, carrying the property name, unlike the shared
		/// args used for PropertyChanging.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
