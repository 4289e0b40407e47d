/*
 * Maps three SQL Server tables to LINQ to SQL entity classes, using the Table, Column and
 * Association attributes that a DataContext reads to build queries and updates. SlaveInv and
 * Tbl_TransSale raise PropertyChanging before each field write and PropertyChanged after it, so a
 * DataContext can track their edits as they happen. SlaveInv also holds two links to a parent
 * MasterInvoice. Both links use the same three key columns, and its setters keep the key fields
 * and the parent's child collections in step. SlavePurchase only stores values and raises no
 * events.
 */
namespace ValroNex
{
	using global::System.Data.Linq;
	using global::System.Data.Linq.Mapping;
	using global::System.Data;
	using global::System.Collections.Generic;
	using global::System.Reflection;
	using global::System.Linq;
	using global::System.Linq.Expressions;
	using global::System.ComponentModel;
	using global::System;

	/// <summary>
	/// Each row is identified by four key columns together: Inv_No, POSNo, BranchNo and IndexRow.
	/// The first three also point at the parent MasterInvoice row.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.SlaveInv")]
	public class SlaveInv : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared instance serves every PropertyChanging event of every SlaveInv. Its property
		/// name is empty, so PropertyChanging handlers are not told which property is about to
		/// change.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _Inv_No;
		
		private int _POSNo;
		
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
		
		private int _IndexRow;

		private System.Nullable<decimal> _OfferQty;

		private System.Nullable<decimal> _OfferPrice;

		private string _Cust_CarNumber;
		
		/// <summary>
		/// Holds the parent invoice for the MasterInvoice_SlaveInv association. It stays unloaded
		/// until the DataContext loads it or the MasterInvoice setter assigns it.
		/// </summary>
		private EntityRef<MasterInvoice> _MasterInvoice;
		
		/// <summary>
		/// Second reference over the same key columns, used by the MasterInvoice_SlaveInv1
		/// association and the MasterInvoice1 property.
		/// </summary>
		private EntityRef<MasterInvoice> _MasterInvoice1;
		
		/// <summary>
		/// Resets both references to their default state, in which HasLoadedOrAssignedValue is
		/// false, so the key setters accept new values until a parent is loaded or assigned.
		/// </summary>
		public SlaveInv()
		{
			this._MasterInvoice = default(EntityRef<MasterInvoice>);
			this._MasterInvoice1 = default(EntityRef<MasterInvoice>);
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Inv_No", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int Inv_No
		{
			get
			{
				return this._Inv_No;
			}
			// Once either parent reference is loaded or assigned, changing the key here throws
			// ForeignKeyReferenceAlreadyHasValueException. For example, after MasterInvoice is
			// set, setting Inv_No from 5 to 6 throws, and the key has to change by assigning a
			// different parent instead.
			set
			{
				if ((this._Inv_No != value))
				{
					if (this._MasterInvoice.HasLoadedOrAssignedValue || this._MasterInvoice1.HasLoadedOrAssignedValue)
					{
						throw new System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException();
					}
					// PropertyChanging fires before the field is written, so a listening change
					// tracker can still see the old value.
					this.SendPropertyChanging();
					this._Inv_No = value;
					this.SendPropertyChanged("Inv_No");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_POSNo", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int POSNo
		{
			get
			{
				return this._POSNo;
			}
			// Guarded the same way as Inv_No, because POSNo is the second of the three columns
			// shared with the parent invoice.
			set
			{
				if ((this._POSNo != value))
				{
					if (this._MasterInvoice.HasLoadedOrAssignedValue || this._MasterInvoice1.HasLoadedOrAssignedValue)
					{
						throw new System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException();
					}
					this.SendPropertyChanging();
					this._POSNo = value;
					this.SendPropertyChanged("POSNo");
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
			// Guarded the same way as Inv_No, because BranchNo is the third of the three columns
			// shared with the parent invoice.
			set
			{
				if ((this._BranchNo != value))
				{
					if (this._MasterInvoice.HasLoadedOrAssignedValue || this._MasterInvoice1.HasLoadedOrAssignedValue)
					{
						throw new System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException();
					}
					this.SendPropertyChanging();
					this._BranchNo = value;
					this.SendPropertyChanged("BranchNo");
				}
			}
		}
		
		/// <summary>
		/// The setter does not check the NVarChar(50) length; the limit applies only when the row
		/// reaches the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Item_Barcode", DbType="NVarChar(50)")]
		public string Item_Barcode
		{
			get
			{
				return this._Item_Barcode;
			}
			set
			{
				if ((this._Item_Barcode != value))
				{
					this.SendPropertyChanging();
					this._Item_Barcode = value;
					this.SendPropertyChanged("Item_Barcode");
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
			// Comparing two nullables with != treats null and null as equal, so assigning null
			// over null raises no events, while null versus 0 counts as a change.
			set
			{
				if ((this._Unit_Price != value))
				{
					this.SendPropertyChanging();
					this._Unit_Price = value;
					this.SendPropertyChanged("Unit_Price");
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
					this.SendPropertyChanging();
					this._Qty = value;
					this.SendPropertyChanged("Qty");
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
					this.SendPropertyChanging();
					this._Item_Cost = value;
					this.SendPropertyChanged("Item_Cost");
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
					this.SendPropertyChanging();
					this._Discount_Per = value;
					this.SendPropertyChanged("Discount_Per");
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
					this.SendPropertyChanging();
					this._Tax_Per = value;
					this.SendPropertyChanged("Tax_Per");
				}
			}
		}
		
		/// <summary>
		/// A nullable Bit column, so the value can be true, false or null.
		/// </summary>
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
					this.SendPropertyChanging();
					this._serial = value;
					this.SendPropertyChanged("serial");
				}
			}
		}
		
		/// <summary>
		/// No Name is given on the Column attribute, so the column name is taken from the member
		/// name exactly as written.
		/// </summary>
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
					this.SendPropertyChanging();
					this._Ptoducts_Desc = value;
					this.SendPropertyChanged("Ptoducts_Desc");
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
					this.SendPropertyChanging();
					this._Service_Per = value;
					this.SendPropertyChanged("Service_Per");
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
					this.SendPropertyChanging();
					this._Sub_Cat_ID = value;
					this.SendPropertyChanged("Sub_Cat_ID");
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
					this.SendPropertyChanging();
					this._Sell_Price = value;
					this.SendPropertyChanged("Sell_Price");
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
			// IndexRow is part of the key but not of the parent association, so unlike the other
			// key setters it has no guard against a loaded parent.
			set
			{
				if ((this._IndexRow != value))
				{
					this.SendPropertyChanging();
					this._IndexRow = value;
					this.SendPropertyChanged("IndexRow");
				}
			}
		}

		/// <summary>
		/// Stored as decimal with three decimal places, unlike the float-typed price and quantity
		/// columns. A value such as 1.2345 is rounded by the database when saved.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_OfferQty", DbType="Decimal(18,3)")]
		public System.Nullable<decimal> OfferQty
		{
			get
			{
				return this._OfferQty;
			}
			set
			{
				if ((this._OfferQty != value))
				{
					this.SendPropertyChanging();
					this._OfferQty = value;
					this.SendPropertyChanged("OfferQty");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_OfferPrice", DbType="Decimal(18,3)")]
		public System.Nullable<decimal> OfferPrice
		{
			get
			{
				return this._OfferPrice;
			}
			set
			{
				if ((this._OfferPrice != value))
				{
					this.SendPropertyChanging();
					this._OfferPrice = value;
					this.SendPropertyChanged("OfferPrice");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._Cust_CarNumber = value;
					this.SendPropertyChanged("Cust_CarNumber");
				}
			}
		}
		
		/// <summary>
		/// The association joins Inv_No, POSNo and BranchNo to the parent's Invoice_No, point_No
		/// and Branch_No, position by position.
		/// </summary>
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="MasterInvoice_SlaveInv", Storage="_MasterInvoice", ThisKey="Inv_No,POSNo,BranchNo", OtherKey="Invoice_No,point_No,Branch_No", IsForeignKey=true)]
		public MasterInvoice MasterInvoice
		{
			get
			{
				return this._MasterInvoice.Entity;
			}
			set
			{
				MasterInvoice previousValue = this._MasterInvoice.Entity;
				// The second test lets the body run even when the value is unchanged but the
				// reference was never loaded or assigned, so the first assignment always records
				// the link.
				if (((previousValue != value) 
							|| (this._MasterInvoice.HasLoadedOrAssignedValue == false)))
				{
					this.SendPropertyChanging();
					if ((previousValue != null))
					{
						// The reference is cleared before this row is taken out of the old
						// parent's SlaveInvs, so the row no longer points at that invoice while
						// the collection is updated.
						this._MasterInvoice.Entity = null;
						previousValue.SlaveInvs.Remove(this);
					}
					this._MasterInvoice.Entity = value;
					if ((value != null))
					{
						// Adds this row to the new parent's collection, then copies the parent's
						// key into the key fields. For example, a parent with Invoice_No 5,
						// point_No 2 and Branch_No 1 gives Inv_No 5, POSNo 2 and BranchNo 1. The
						// fields are written directly, so the key setters' guard and events are
						// skipped.
						value.SlaveInvs.Add(this);
						this._Inv_No = value.Invoice_No;
						this._POSNo = value.point_No;
						this._BranchNo = value.Branch_No;
					}
					else
					{
						// Without a parent, all three key fields go back to 0.
						this._Inv_No = default(int);
						this._POSNo = default(int);
						this._BranchNo = default(int);
					}
					this.SendPropertyChanged("MasterInvoice");
				}
			}
		}
		
		/// <summary>
		/// Works like MasterInvoice but uses SlaveInvs1 on the parent. With DeleteOnNull, LINQ to
		/// SQL deletes this row on SubmitChanges once this reference is set to null. DeleteRule
		/// only affects the database schema that the DataContext generates.
		/// </summary>
		[global::System.Data.Linq.Mapping.AssociationAttribute(Name="MasterInvoice_SlaveInv1", Storage="_MasterInvoice1", ThisKey="Inv_No,POSNo,BranchNo", OtherKey="Invoice_No,point_No,Branch_No", IsForeignKey=true, DeleteOnNull=true, DeleteRule="CASCADE")]
		public MasterInvoice MasterInvoice1
		{
			get
			{
				return this._MasterInvoice1.Entity;
			}
			set
			{
				// Since both associations write the same three key fields, assigning a parent here
				// also changes the key that MasterInvoice matches on.
				MasterInvoice previousValue = this._MasterInvoice1.Entity;
				if (((previousValue != value) 
							|| (this._MasterInvoice1.HasLoadedOrAssignedValue == false)))
				{
					this.SendPropertyChanging();
					if ((previousValue != null))
					{
						this._MasterInvoice1.Entity = null;
						previousValue.SlaveInvs1.Remove(this);
					}
					this._MasterInvoice1.Entity = value;
					if ((value != null))
					{
						value.SlaveInvs1.Add(this);
						this._Inv_No = value.Invoice_No;
						this._POSNo = value.point_No;
						this._BranchNo = value.Branch_No;
					}
					else
					{
						this._Inv_No = default(int);
						this._POSNo = default(int);
						this._BranchNo = default(int);
					}
					this.SendPropertyChanged("MasterInvoice1");
				}
			}
		}
		
		/// <summary>
		/// Raised with the shared empty-name arguments before any mapped field or association
		/// changes.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after a change, carrying the name of the property that changed.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Does nothing when no handler is attached, so the entity works the same outside a
		/// DataContext.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Creates new arguments on each call so that handlers receive the specific property name.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}

	/// <summary>
	/// Maps dbo.SlavePurchase as a plain class with no change events. No column is marked as a
	/// primary key, and LINQ to SQL does not insert, update or delete entities of such a table
	/// through a DataContext.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.SlavePurchase")]
	public class SlavePurchase
	{
		
		private int _Purchase_No;
		
		private string _Item_Barcode;
		
		private System.Nullable<double> _Unit_Price;
		
		private System.Nullable<double> _Qty;
		
		private System.Nullable<double> _Item_Cost;
		
		private System.Nullable<double> _Discount_Per;
		
		private System.Nullable<double> _Tax_Per;
		
		private System.Nullable<bool> _serial;
		
		private string _Products_Desc;
		
		private System.Nullable<double> _Service_Per;
		
		private System.Nullable<int> _Sub_Cat_ID;
		
		private System.Nullable<double> _Sell_Price;
		
		/// <summary>
		/// Unlike SlaveInv, IndexRow here is nullable and not part of any key.
		/// </summary>
		private System.Nullable<int> _IndexRow;
		
		/// <summary>
		/// A nullable DateTime, so a missing expiry date is stored as NULL rather than as a default
		/// date.
		/// </summary>
		private System.Nullable<System.DateTime> _ExpiryDate;
		
		private System.Nullable<double> _Bouns;
		
		private int _CompID;
		
		private int _BranchID;
		
		public SlavePurchase()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Purchase_No", DbType="Int NOT NULL")]
		public int Purchase_No
		{
			get
			{
				return this._Purchase_No;
			}
			// The setter only assigns the field; no notification is raised, so a DataContext can
			// find edits only by comparing against the values it originally read.
			set
			{
				if ((this._Purchase_No != value))
				{
					this._Purchase_No = value;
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
				if ((this._Item_Barcode != value))
				{
					this._Item_Barcode = value;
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
				if ((this._Unit_Price != value))
				{
					this._Unit_Price = value;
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
					this._Qty = value;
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
					this._Item_Cost = value;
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
					this._Discount_Per = value;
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
					this._Tax_Per = value;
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
					this._serial = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Products_Desc", DbType="NVarChar(100)")]
		public string Products_Desc
		{
			get
			{
				return this._Products_Desc;
			}
			set
			{
				if ((this._Products_Desc != value))
				{
					this._Products_Desc = value;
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
					this._Service_Per = value;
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
					this._Sub_Cat_ID = value;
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
					this._Sell_Price = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_IndexRow", DbType="Int")]
		public System.Nullable<int> IndexRow
		{
			get
			{
				return this._IndexRow;
			}
			set
			{
				if ((this._IndexRow != value))
				{
					this._IndexRow = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ExpiryDate", DbType="DateTime")]
		public System.Nullable<System.DateTime> ExpiryDate
		{
			get
			{
				return this._ExpiryDate;
			}
			set
			{
				if ((this._ExpiryDate != value))
				{
					this._ExpiryDate = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Bouns", DbType="Float")]
		public System.Nullable<double> Bouns
		{
			get
			{
				return this._Bouns;
			}
			set
			{
				if ((this._Bouns != value))
				{
					this._Bouns = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CompID", DbType="Int")]
		public int CompID
		{
			get
			{
				return this._CompID;
			}
			set
			{
				if ((this._CompID != value))
				{
					this._CompID = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BranchID", DbType="Int")]
		public int BranchID
		{
			get
			{
				return this._BranchID;
			}
			set
			{
				if ((this._BranchID != value))
				{
					this._BranchID = value;
				}
			}
		}
	}

	/// <summary>
	/// Maps dbo.Tbl_TransSale. Each row carries an optional invoice number, a date range, a
	/// transaction number and flags, all keyed by a database-generated ID.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.Tbl_TransSale")]
	public class Tbl_TransSale : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// Shared empty-name arguments used for every PropertyChanging event of this class, as in
		/// SlaveInv.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private System.Nullable<int> _InvNo;
		
		private System.Nullable<System.DateTime> _FromDate;
		
		private System.Nullable<System.DateTime> _Todate;
		
		/// <summary>
		/// Mapped to a float column, so large whole numbers beyond about 2^53 cannot all be stored
		/// exactly.
		/// </summary>
		private System.Nullable<double> _TranNumber;
		
		private System.Nullable<int> _Vono;
		
		private System.Nullable<bool> _IsSale;
		
		private System.Nullable<int> _BranchID;
		
		public Tbl_TransSale()
		{
		}
		
		/// <summary>
		/// IDENTITY with IsDbGenerated means the database assigns ID on insert. AutoSync OnInsert
		/// makes LINQ to SQL read the new value back into the field after SubmitChanges inserts the
		/// row, so an ID set in code before the insert is not the one stored.
		/// </summary>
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_InvNo", DbType="Int")]
		public System.Nullable<int> InvNo
		{
			get
			{
				return this._InvNo;
			}
			set
			{
				if ((this._InvNo != value))
				{
					this.SendPropertyChanging();
					this._InvNo = value;
					this.SendPropertyChanged("InvNo");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_FromDate", DbType="DateTime")]
		public System.Nullable<System.DateTime> FromDate
		{
			get
			{
				return this._FromDate;
			}
			set
			{
				if ((this._FromDate != value))
				{
					this.SendPropertyChanging();
					this._FromDate = value;
					this.SendPropertyChanged("FromDate");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Todate", DbType="DateTime")]
		public System.Nullable<System.DateTime> Todate
		{
			get
			{
				return this._Todate;
			}
			set
			{
				if ((this._Todate != value))
				{
					this.SendPropertyChanging();
					this._Todate = value;
					this.SendPropertyChanged("Todate");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_TranNumber", DbType="Float")]
		public System.Nullable<double> TranNumber
		{
			get
			{
				return this._TranNumber;
			}
			set
			{
				if ((this._TranNumber != value))
				{
					this.SendPropertyChanging();
					this._TranNumber = value;
					this.SendPropertyChanged("TranNumber");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Vono", DbType="Int")]
		public System.Nullable<int> Vono
		{
			get
			{
				return this._Vono;
			}
			set
			{
				if ((this._Vono != value))
				{
					this.SendPropertyChanging();
					this._Vono = value;
					this.SendPropertyChanged("Vono");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_IsSale", DbType="Bit")]
		public System.Nullable<bool> IsSale
		{
			get
			{
				return this._IsSale;
			}
			set
			{
				// Three states are possible: true, false and null. Setting null over false counts
				// as a change and raises both events.
				if ((this._IsSale != value))
				{
					this.SendPropertyChanging();
					this._IsSale = value;
					this.SendPropertyChanged("IsSale");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BranchID", DbType="Int")]
		public System.Nullable<int> BranchID
		{
			get
			{
				return this._BranchID;
			}
			set
			{
				if ((this._BranchID != value))
				{
					this.SendPropertyChanging();
					this._BranchID = value;
					this.SendPropertyChanged("BranchID");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Same pattern as in SlaveInv: no handler means no call, and the shared empty arguments do
		/// not name the property.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Builds new arguments for each call so that handlers learn which column changed.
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
