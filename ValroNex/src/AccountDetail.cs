/*
 * Maps one row of the dbo.AccountDetail table to an object that LINQ to SQL can query, insert and
 * update, and that reports every edit to listeners. Each column lives in a private field named by
 * its Column attribute. LINQ to SQL fills those fields directly when it loads rows, so loading
 * raises no events. Every public setter follows the same path: it compares the incoming value with
 * the stored one, and only on a difference calls SendPropertyChanging, writes the field, then
 * calls SendPropertyChanged with the property's name. The two events are the only state besides
 * the fields.
 */
namespace ValroNex
{
    using System.ComponentModel;
    using System.Data.Linq;
    using System.Data.Linq.Mapping;

    /// <summary>
    /// The schema-qualified name ties the class to dbo.AccountDetail; without this attribute a
    /// DataContext could not hand out a Table&lt;AccountDetail&gt; for it.
    /// </summary>
    [Table(Name = "dbo.AccountDetail")]

    public class AccountDetail : INotifyPropertyChanging, INotifyPropertyChanged
    {
        /// <summary>
        /// One shared, immutable args object with an empty property name serves every
        /// PropertyChanging notice, so no allocation happens per edit; listeners learn that
        /// something is about to change but not which property.
        /// </summary>
        private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(string.Empty);

        /// <summary>
        /// Backing fields, one per mapped column; each is the Storage target of exactly one Column
        /// attribute below, so renaming a field means changing that Storage string too, or the
        /// mapping fails when it is first built.
        /// </summary>
        private string _AccountDetailID;
        private string _AccountDetailMaxID;
        private string _AccountChartID;
        private string _AccountDetailNameEn;
        private string _AccountDetailNameAr;
        private string _AccountType;
        /// <summary>
        /// Nullable value types mirror columns declared without NOT NULL, so a database NULL
        /// arrives as null rather than as 0 or false.
        /// </summary>
        private System.Nullable<int> _AccountTypeCust;
        private System.Nullable<bool> _AccountDetailExp;
        /// <summary>
        /// Float columns correspond to double, so values keep binary floating-point precision; for
        /// example 0.1 is held as the nearest double, not an exact decimal.
        /// </summary>
        private System.Nullable<double> _AccountDetaiBalance;
        private System.Nullable<double> _AccountDetaiBalanceCurrency;
        private System.Nullable<int> _AccountDetaiAge;
        private string _AccountDetaiNotes;
        private System.Nullable<int> _AccountDetaiSalesMan;
        private System.Nullable<int> _CurrencyID;
        private string _Cust_Tel;
        private string _Cust_Box;
        private string _Cust_Addres;
        private System.Nullable<double> _Cust_Max;
        private System.Nullable<bool> _Cust_Max_ok;
        private System.Nullable<int> _RegionID;
        private System.Nullable<double> _AccountDetailBudget;
        private System.Nullable<double> _AccountDetaiConvertor;
        private System.Nullable<int> _CostCenterID;
        private System.Nullable<bool> _TypeAccount;
        private System.Nullable<bool> _AccountCust;
        private System.Nullable<int> _CompanyType;
        private string _CRno;
        private string _BuildingNationalID;
        private System.Nullable<System.DateTime> _RegistrationDate;
        private string _ResponsiblePerson;
        private string _Phone2;
        private string _Fax;
        private string _Email;
        private System.Nullable<System.DateTime> _dateCRno;
        private string _CommName;
        private System.Nullable<System.DateTime> _CommNameDate;
        private string _CommBrand;
        private System.Nullable<System.DateTime> _CommBrandDate;
        private string _CompanyTaxNumber;
        private System.Nullable<bool> _DisableAccount;
        private System.Nullable<bool> _IsReceivable;
        private System.Nullable<bool> _ISCheck;
        private string _Cust_PostalCode;
        private string _Cust_Website;
        private System.Nullable<int> _AccountTypeID;
        private System.Nullable<int> _BudgetIncome;
        private System.Nullable<int> _DeptOrCredit;

        /// <summary>
        /// Raised before a field changes, always with the shared empty-name args; a DataContext
        /// tracking this object can listen to it to capture original values before the first edit.
        /// </summary>
        public event PropertyChangingEventHandler PropertyChanging;

        /// <summary>
        /// Raised after a field changes and carries the exact property name, which is what data
        /// binding needs to refresh only the controls bound to that property.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Primary key: the DataContext uses it to identify this row for updates and deletes and to
        /// keep one tracked object per key value. It must hold a value before an insert, because a
        /// null key fails the NOT NULL column.
        /// </summary>
        [Column(Storage = "_AccountDetailID", IsPrimaryKey = true, DbType = "NVarChar(450) NOT NULL", CanBeNull = false)]
        public string AccountDetailID
        {
            get { return this._AccountDetailID; }
            // Rows read from the table bypass this setter, because Storage names the field, so any
            // check added here would not run for loaded data.
            set
            {
                // String != is ordinal and case-sensitive, so changing "a1" to "A1" counts as a
                // change, while assigning the current value again raises no events at all.
                if (this._AccountDetailID != value)
                {
                    // Fires before the write, so a listener reading the getter at this point still
                    // sees the old value.
                    this.SendPropertyChanging();
                    // Strings are immutable, so storing the reference means later code elsewhere
                    // cannot alter the value held here.
                    this._AccountDetailID = value;
                    // The literal must match the property name exactly; a typo, or a rename that
                    // misses this string, leaves bound controls waiting for a name that is never
                    // raised.
                    this.SendPropertyChanged("AccountDetailID");
                }
            }
        }

        /// <summary>
        /// The four-character limit exists only in the column type; this setter accepts any length,
        /// so an over-long value is caught only by the database when changes are written.
        /// </summary>
        [Column(Storage = "_AccountDetailMaxID", DbType = "NVarChar(4)")]
        public string AccountDetailMaxID
        {
            get { return this._AccountDetailMaxID; }
            set
            {
                if (this._AccountDetailMaxID != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetailMaxID = value;
                    this.SendPropertyChanged("AccountDetailMaxID");
                }
            }
        }

        [Column(Storage = "_AccountChartID", DbType = "NVarChar(MAX)")]
        public string AccountChartID
        {
            get { return this._AccountChartID; }
            set
            {
                if (this._AccountChartID != value)
                {
                    this.SendPropertyChanging();
                    this._AccountChartID = value;
                    this.SendPropertyChanged("AccountChartID");
                }
            }
        }

        /// <summary>
        /// Declared NOT NULL with CanBeNull false, yet the setter itself does not check for null;
        /// the constraint lives in the mapping and the table.
        /// </summary>
        [Column(Storage = "_AccountDetailNameEn", DbType = "NVarChar(200) NOT NULL", CanBeNull = false)]
        public string AccountDetailNameEn
        {
            get { return this._AccountDetailNameEn; }
            set
            {
                if (this._AccountDetailNameEn != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetailNameEn = value;
                    this.SendPropertyChanged("AccountDetailNameEn");
                }
            }
        }

        /// <summary>
        /// Same NOT NULL rule as the English name column, so both names need a value before an
        /// insert can succeed.
        /// </summary>
        [Column(Storage = "_AccountDetailNameAr", DbType = "NVarChar(200) NOT NULL", CanBeNull = false)]
        public string AccountDetailNameAr
        {
            get { return this._AccountDetailNameAr; }
            set
            {
                if (this._AccountDetailNameAr != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetailNameAr = value;
                    this.SendPropertyChanged("AccountDetailNameAr");
                }
            }
        }

        [Column(Storage = "_AccountType", DbType = "NVarChar(MAX)")]
        public string AccountType
        {
            get { return this._AccountType; }
            set
            {
                if (this._AccountType != value)
                {
                    this.SendPropertyChanging();
                    this._AccountType = value;
                    this.SendPropertyChanged("AccountType");
                }
            }
        }

        [Column(Storage = "_AccountTypeCust", DbType = "Int")]
        public System.Nullable<int> AccountTypeCust
        {
            get { return this._AccountTypeCust; }
            set
            {
                // Lifted comparison on int?: null against null counts as equal and raises nothing,
                // while null against 0 counts as a change, so clearing a field that held 0 fires
                // both events.
                if (this._AccountTypeCust != value)
                {
                    this.SendPropertyChanging();
                    this._AccountTypeCust = value;
                    this.SendPropertyChanged("AccountTypeCust");
                }
            }
        }

        [Column(Storage = "_AccountDetailExp", DbType = "Bit")]
        public System.Nullable<bool> AccountDetailExp
        {
            get { return this._AccountDetailExp; }
            set
            {
                // null, false and true are three distinct values here; moving from null to false
                // raises both events just like moving from false to true.
                if (this._AccountDetailExp != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetailExp = value;
                    this.SendPropertyChanged("AccountDetailExp");
                }
            }
        }

        [Column(Storage = "_AccountDetaiBalance", DbType = "Float")]
        public System.Nullable<double> AccountDetaiBalance
        {
            get { return this._AccountDetaiBalance; }
            set
            {
                // Comparison on double? treats NaN as unequal to itself, so assigning NaN when the
                // field already holds NaN raises both events again on every assignment.
                if (this._AccountDetaiBalance != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetaiBalance = value;
                    this.SendPropertyChanged("AccountDetaiBalance");
                }
            }
        }

        [Column(Storage = "_AccountDetaiBalanceCurrency", DbType = "Float")]
        public System.Nullable<double> AccountDetaiBalanceCurrency
        {
            get { return this._AccountDetaiBalanceCurrency; }
            set
            {
                if (this._AccountDetaiBalanceCurrency != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetaiBalanceCurrency = value;
                    this.SendPropertyChanged("AccountDetaiBalanceCurrency");
                }
            }
        }

        [Column(Storage = "_AccountDetaiAge", DbType = "Int")]
        public System.Nullable<int> AccountDetaiAge
        {
            get { return this._AccountDetaiAge; }
            set
            {
                if (this._AccountDetaiAge != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetaiAge = value;
                    this.SendPropertyChanged("AccountDetaiAge");
                }
            }
        }

        /// <summary>
        /// Unlike the NVarChar(MAX) columns, this one is capped at 200 characters, and again only
        /// by the table, not by the setter.
        /// </summary>
        [Column(Storage = "_AccountDetaiNotes", DbType = "NVarChar(200)")]
        public string AccountDetaiNotes
        {
            get { return this._AccountDetaiNotes; }
            set
            {
                if (this._AccountDetaiNotes != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetaiNotes = value;
                    this.SendPropertyChanged("AccountDetaiNotes");
                }
            }
        }

        [Column(Storage = "_AccountDetaiSalesMan", DbType = "Int")]
        public System.Nullable<int> AccountDetaiSalesMan
        {
            get { return this._AccountDetaiSalesMan; }
            set
            {
                if (this._AccountDetaiSalesMan != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetaiSalesMan = value;
                    this.SendPropertyChanged("AccountDetaiSalesMan");
                }
            }
        }

        /// <summary>
        /// Like the other ID columns, this is a plain int? with no Association attribute, so the
        /// object exposes only the number; reaching a related row takes a separate query.
        /// </summary>
        [Column(Storage = "_CurrencyID", DbType = "Int")]
        public System.Nullable<int> CurrencyID
        {
            get { return this._CurrencyID; }
            set
            {
                if (this._CurrencyID != value)
                {
                    this.SendPropertyChanging();
                    this._CurrencyID = value;
                    this.SendPropertyChanged("CurrencyID");
                }
            }
        }

        [Column(Storage = "_Cust_Tel", DbType = "NVarChar(50)")]
        public string Cust_Tel
        {
            get { return this._Cust_Tel; }
            set
            {
                if (this._Cust_Tel != value)
                {
                    this.SendPropertyChanging();
                    this._Cust_Tel = value;
                    this.SendPropertyChanged("Cust_Tel");
                }
            }
        }

        [Column(Storage = "_Cust_Box", DbType = "NVarChar(50)")]
        public string Cust_Box
        {
            get { return this._Cust_Box; }
            set
            {
                if (this._Cust_Box != value)
                {
                    this.SendPropertyChanging();
                    this._Cust_Box = value;
                    this.SendPropertyChanged("Cust_Box");
                }
            }
        }

        [Column(Storage = "_Cust_Addres", DbType = "NVarChar(200)")]
        public string Cust_Addres
        {
            get { return this._Cust_Addres; }
            set
            {
                if (this._Cust_Addres != value)
                {
                    this.SendPropertyChanging();
                    this._Cust_Addres = value;
                    this.SendPropertyChanged("Cust_Addres");
                }
            }
        }

        [Column(Storage = "_Cust_Max", DbType = "Float")]
        public System.Nullable<double> Cust_Max
        {
            get { return this._Cust_Max; }
            set
            {
                if (this._Cust_Max != value)
                {
                    this.SendPropertyChanging();
                    this._Cust_Max = value;
                    this.SendPropertyChanged("Cust_Max");
                }
            }
        }

        [Column(Storage = "_Cust_Max_ok", DbType = "Bit")]
        public System.Nullable<bool> Cust_Max_ok
        {
            get { return this._Cust_Max_ok; }
            set
            {
                if (this._Cust_Max_ok != value)
                {
                    this.SendPropertyChanging();
                    this._Cust_Max_ok = value;
                    this.SendPropertyChanged("Cust_Max_ok");
                }
            }
        }

        [Column(Storage = "_RegionID", DbType = "Int")]
        public System.Nullable<int> RegionID
        {
            get { return this._RegionID; }
            set
            {
                if (this._RegionID != value)
                {
                    this.SendPropertyChanging();
                    this._RegionID = value;
                    this.SendPropertyChanged("RegionID");
                }
            }
        }

        [Column(Storage = "_AccountDetailBudget", DbType = "Float")]
        public System.Nullable<double> AccountDetailBudget
        {
            get { return this._AccountDetailBudget; }
            set
            {
                if (this._AccountDetailBudget != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetailBudget = value;
                    this.SendPropertyChanged("AccountDetailBudget");
                }
            }
        }

        [Column(Storage = "_AccountDetaiConvertor", DbType = "Float")]
        public System.Nullable<double> AccountDetaiConvertor
        {
            get { return this._AccountDetaiConvertor; }
            set
            {
                if (this._AccountDetaiConvertor != value)
                {
                    this.SendPropertyChanging();
                    this._AccountDetaiConvertor = value;
                    this.SendPropertyChanged("AccountDetaiConvertor");
                }
            }
        }

        [Column(Storage = "_CostCenterID", DbType = "Int")]
        public System.Nullable<int> CostCenterID
        {
            get { return this._CostCenterID; }
            set
            {
                if (this._CostCenterID != value)
                {
                    this.SendPropertyChanging();
                    this._CostCenterID = value;
                    this.SendPropertyChanged("CostCenterID");
                }
            }
        }

        [Column(Storage = "_TypeAccount", DbType = "Bit")]
        public System.Nullable<bool> TypeAccount
        {
            get { return this._TypeAccount; }
            set
            {
                if (this._TypeAccount != value)
                {
                    this.SendPropertyChanging();
                    this._TypeAccount = value;
                    this.SendPropertyChanged("TypeAccount");
                }
            }
        }

        [Column(Storage = "_AccountCust", DbType = "Bit")]
        public System.Nullable<bool> AccountCust
        {
            get { return this._AccountCust; }
            set
            {
                if (this._AccountCust != value)
                {
                    this.SendPropertyChanging();
                    this._AccountCust = value;
                    this.SendPropertyChanged("AccountCust");
                }
            }
        }

        [Column(Storage = "_CompanyType", DbType = "Int")]
        public System.Nullable<int> CompanyType
        {
            get { return this._CompanyType; }
            set
            {
                if (this._CompanyType != value)
                {
                    this.SendPropertyChanging();
                    this._CompanyType = value;
                    this.SendPropertyChanged("CompanyType");
                }
            }
        }

        /// <summary>
        /// NVarChar(MAX) columns allow up to 2 GB of text, so these string properties carry no
        /// practical length limit beyond what the application supplies.
        /// </summary>
        [Column(Storage = "_CRno", DbType = "NVarChar(MAX)")]
        public string CRno
        {
            get { return this._CRno; }
            set
            {
                if (this._CRno != value)
                {
                    this.SendPropertyChanging();
                    this._CRno = value;
                    this.SendPropertyChanged("CRno");
                }
            }
        }

        [Column(Storage = "_BuildingNationalID", DbType = "NVarChar(MAX)")]
        public string BuildingNationalID
        {
            get { return this._BuildingNationalID; }
            set
            {
                if (this._BuildingNationalID != value)
                {
                    this.SendPropertyChanging();
                    this._BuildingNationalID = value;
                    this.SendPropertyChanged("BuildingNationalID");
                }
            }
        }

        /// <summary>
        /// Maps to SQL DateTime, whose range is narrower than .NET DateTime, so DateTime.MinValue
        /// passes this setter but cannot be stored.
        /// </summary>
        [Column(Storage = "_RegistrationDate", DbType = "DateTime")]
        public System.Nullable<System.DateTime> RegistrationDate
        {
            get { return this._RegistrationDate; }
            set
            {
                if (this._RegistrationDate != value)
                {
                    this.SendPropertyChanging();
                    this._RegistrationDate = value;
                    this.SendPropertyChanged("RegistrationDate");
                }
            }
        }

        [Column(Storage = "_ResponsiblePerson", DbType = "NVarChar(MAX)")]
        public string ResponsiblePerson
        {
            get { return this._ResponsiblePerson; }
            set
            {
                if (this._ResponsiblePerson != value)
                {
                    this.SendPropertyChanging();
                    this._ResponsiblePerson = value;
                    this.SendPropertyChanged("ResponsiblePerson");
                }
            }
        }

        [Column(Storage = "_Phone2", DbType = "NVarChar(MAX)")]
        public string Phone2
        {
            get { return this._Phone2; }
            set
            {
                if (this._Phone2 != value)
                {
                    this.SendPropertyChanging();
                    this._Phone2 = value;
                    this.SendPropertyChanged("Phone2");
                }
            }
        }

        [Column(Storage = "_Fax", DbType = "NVarChar(MAX)")]
        public string Fax
        {
            get { return this._Fax; }
            set
            {
                if (this._Fax != value)
                {
                    this.SendPropertyChanging();
                    this._Fax = value;
                    this.SendPropertyChanged("Fax");
                }
            }
        }

        [Column(Storage = "_Email", DbType = "NVarChar(MAX)")]
        public string Email
        {
            get { return this._Email; }
            set
            {
                if (this._Email != value)
                {
                    this.SendPropertyChanging();
                    this._Email = value;
                    this.SendPropertyChanged("Email");
                }
            }
        }

        /// <summary>
        /// Keeps the lowercase name of its column, and the string sent with PropertyChanged uses
        /// the same casing; binding paths must match it exactly.
        /// </summary>
        [Column(Storage = "_dateCRno", DbType = "DateTime")]
        public System.Nullable<System.DateTime> dateCRno
        {
            get { return this._dateCRno; }
            set
            {
                if (this._dateCRno != value)
                {
                    this.SendPropertyChanging();
                    this._dateCRno = value;
                    this.SendPropertyChanged("dateCRno");
                }
            }
        }

        [Column(Storage = "_CommName", DbType = "NVarChar(MAX)")]
        public string CommName
        {
            get { return this._CommName; }
            set
            {
                if (this._CommName != value)
                {
                    this.SendPropertyChanging();
                    this._CommName = value;
                    this.SendPropertyChanged("CommName");
                }
            }
        }

        [Column(Storage = "_CommNameDate", DbType = "DateTime")]
        public System.Nullable<System.DateTime> CommNameDate
        {
            get { return this._CommNameDate; }
            set
            {
                if (this._CommNameDate != value)
                {
                    this.SendPropertyChanging();
                    this._CommNameDate = value;
                    this.SendPropertyChanged("CommNameDate");
                }
            }
        }

        [Column(Storage = "_CommBrand", DbType = "NVarChar(MAX)")]
        public string CommBrand
        {
            get { return this._CommBrand; }
            set
            {
                if (this._CommBrand != value)
                {
                    this.SendPropertyChanging();
                    this._CommBrand = value;
                    this.SendPropertyChanged("CommBrand");
                }
            }
        }

        [Column(Storage = "_CommBrandDate", DbType = "DateTime")]
        public System.Nullable<System.DateTime> CommBrandDate
        {
            get { return this._CommBrandDate; }
            set
            {
                if (this._CommBrandDate != value)
                {
                    this.SendPropertyChanging();
                    this._CommBrandDate = value;
                    this.SendPropertyChanged("CommBrandDate");
                }
            }
        }

        [Column(Storage = "_CompanyTaxNumber", DbType = "NVarChar(MAX)")]
        public string CompanyTaxNumber
        {
            get { return this._CompanyTaxNumber; }
            set
            {
                if (this._CompanyTaxNumber != value)
                {
                    this.SendPropertyChanging();
                    this._CompanyTaxNumber = value;
                    this.SendPropertyChanged("CompanyTaxNumber");
                }
            }
        }

        [Column(Storage = "_DisableAccount", DbType = "Bit")]
        public System.Nullable<bool> DisableAccount
        {
            get { return this._DisableAccount; }
            set
            {
                if (this._DisableAccount != value)
                {
                    this.SendPropertyChanging();
                    this._DisableAccount = value;
                    this.SendPropertyChanged("DisableAccount");
                }
            }
        }

        [Column(Storage = "_IsReceivable", DbType = "Bit")]
        public System.Nullable<bool> IsReceivable
        {
            get { return this._IsReceivable; }
            set
            {
                if (this._IsReceivable != value)
                {
                    this.SendPropertyChanging();
                    this._IsReceivable = value;
                    this.SendPropertyChanged("IsReceivable");
                }
            }
        }

        [Column(Storage = "_ISCheck", DbType = "Bit")]
        public System.Nullable<bool> ISCheck
        {
            get { return this._ISCheck; }
            set
            {
                if (this._ISCheck != value)
                {
                    this.SendPropertyChanging();
                    this._ISCheck = value;
                    this.SendPropertyChanged("ISCheck");
                }
            }
        }

        [Column(Storage = "_Cust_PostalCode", DbType = "NVarChar(50)")]
        public string Cust_PostalCode
        {
            get { return this._Cust_PostalCode; }
            set
            {
                if (this._Cust_PostalCode != value)
                {
                    this.SendPropertyChanging();
                    this._Cust_PostalCode = value;
                    this.SendPropertyChanged("Cust_PostalCode");
                }
            }
        }

        [Column(Storage = "_Cust_Website", DbType = "NVarChar(200)")]
        public string Cust_Website
        {
            get { return this._Cust_Website; }
            set
            {
                if (this._Cust_Website != value)
                {
                    this.SendPropertyChanging();
                    this._Cust_Website = value;
                    this.SendPropertyChanged("Cust_Website");
                }
            }
        }

        [Column(Storage = "_AccountTypeID", DbType = "Int")]
        public System.Nullable<int> AccountTypeID
        {
            get { return this._AccountTypeID; }
            set
            {
                if (this._AccountTypeID != value)
                {
                    this.SendPropertyChanging();
                    this._AccountTypeID = value;
                    this.SendPropertyChanged("AccountTypeID");
                }
            }
        }

        /// <summary>
        /// An Int column, unlike the Float budget column above; assigning one from the other needs
        /// an explicit cast, which drops the fraction, e.g. 12.7 becomes 12.
        /// </summary>
        [Column(Storage = "_BudgetIncome", DbType = "Int")]
        public System.Nullable<int> BudgetIncome
        {
            get { return this._BudgetIncome; }
            set
            {
                if (this._BudgetIncome != value)
                {
                    this.SendPropertyChanging();
                    this._BudgetIncome = value;
                    this.SendPropertyChanged("BudgetIncome");
                }
            }
        }

        /// <summary>
        /// Last mapped column; adding another means a field, a Column attribute whose Storage names
        /// that field, and a setter keeping the same compare, notify, write, notify order.
        /// </summary>
        [Column(Storage = "_DeptOrCredit", DbType = "Int")]
        public System.Nullable<int> DeptOrCredit
        {
            get { return this._DeptOrCredit; }
            set
            {
                if (this._DeptOrCredit != value)
                {
                    this.SendPropertyChanging();
                    this._DeptOrCredit = value;
                    this.SendPropertyChanged("DeptOrCredit");
                }
            }
        }

        /// <summary>
        /// Virtual, so a derived class can intercept or extend the notice; it always sends the
        /// shared empty-name args, never a property name.
        /// </summary>
        protected virtual void SendPropertyChanging()
        {
            // Checks for subscribers first, because invoking an event with no handlers attached
            // would throw NullReferenceException.
            if (this.PropertyChanging != null)
            {
                this.PropertyChanging(this, emptyChangingEventArgs);
            }
        }

        /// <summary>
        /// Builds a fresh args object on each call because, unlike the changing notice, every one
        /// carries a specific property name.
        /// </summary>
        protected virtual void SendPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                // Handlers run synchronously on the calling thread, after the field already holds
                // the new value, before the setter returns.
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
