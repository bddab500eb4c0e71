/*
 * Maps dbo tables to LINQ to SQL entity classes, one class per table, with each column stored in a
 * private field named by ColumnAttribute's Storage. When LINQ to SQL loads a row it writes those
 * fields directly. Code that assigns a property goes through a setter that ignores equal values
 * and otherwise raises PropertyChanging, stores the value and raises PropertyChanged; the change
 * tracker uses this to build UPDATEs. Keys are server IDENTITY ints read back after insert,
 * caller-assigned values, or (单ID, 序号) pairs. No association is mapped, so rows relate only
 * through matching ID and name columns that callers keep in step.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Linq.Expressions;

namespace Emp.Models
{
	/// <summary>
	/// Maps dbo.工作. Unlike most tables here, its key ID is a caller-supplied VarChar(10) rather
	/// than a server IDENTITY. The caller must choose a value not already in the table, or
	/// SubmitChanges fails on the primary key. A value over ten characters is rejected by SQL
	/// Server under its default settings.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.工作")]
	public class 工作 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		/// <summary>
		/// Created once per class and passed with every PropertyChanging raise, so a property set
		/// allocates no args for that event. Because one object serves every property, a handler
		/// cannot tell from it which property is about to change.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// When LINQ to SQL loads a row, it writes these fields directly through each column's
		/// Storage name. Loading therefore runs no setter and raises no event; only later
		/// assignments by code pass through the change-tracking setters.
		/// </summary>
		private string _ID;
		
		private string _PID;
		
		private string _名称;
		
		private string _原名;
		
		/// <summary>
		/// _i backs a SmallInt NOT NULL column. As a short it holds -32768 to 32767 and starts at
		/// 0, which is the value inserted if nobody sets it.
		/// </summary>
		private short _i;
		
		private string _表;
		
		/// <summary>
		/// bool? lets the Bit columns 末级 and 可签 hold SQL NULL as a third state beside true and
		/// false.
		/// </summary>
		private System.Nullable<bool> _末级;
		
		private System.Nullable<bool> _可签;
		
		private string _备注;
		
		/// <summary>
		/// LINQ to SQL creates entities through a parameterless constructor when it materializes
		/// query results, so this empty constructor has to remain.
		/// </summary>
		public 工作()
		{
		}
		
		/// <summary>
		/// IsPrimaryKey makes ID the identity under which the DataContext caches a loaded 工作, and
		/// the column it puts in the WHERE clause of UPDATE and DELETE. Loading the same ID twice
		/// through one DataContext returns the same instance both times.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", DbType="VarChar(10) NOT NULL", CanBeNull=false, IsPrimaryKey=true)]
		public string ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				// Equal assignments stop here. For strings != compares characters, so setting ID
				// to an equal string raises nothing and leaves the entity unmodified in the change
				// tracker.
				if ((this._ID != value))
				{
					// Raised before the field changes. LINQ to SQL copies the entity's original
					// values when it first sees this event, so the copy has to be taken while the
					// old value is still in place. If a handler throws here, the field keeps its
					// old value.
					this.SendPropertyChanging();
					// The value is written straight to the backing field between the two events.
					// Listeners of Changing see the old value and listeners of Changed see the new
					// one.
					this._ID = value;
					// This literal has to equal the property's name for bound listeners to refresh
					// the right member, so renaming the property means editing this string too. A
					// handler that throws here leaves the new value already stored.
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		/// <summary>
		/// PID is a nullable VarChar(10), as wide as ID. No association is mapped, so nothing here
		/// checks that a PID value exists as another row's ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PID", DbType="VarChar(10)")]
		public string PID
		{
			get
			{
				return this._PID;
			}
			set
			{
				if ((this._PID != value))
				{
					this.SendPropertyChanging();
					this._PID = value;
					this.SendPropertyChanged("PID");
				}
			}
		}
		
		/// <summary>
		/// 名称 and 原名 are NVarChar(10) NOT NULL, each up to ten Unicode characters. CanBeNull=false
		/// records that the column refuses NULL, so a 工作 inserted with either left null fails at
		/// the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_原名", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 原名
		{
			get
			{
				return this._原名;
			}
			set
			{
				if ((this._原名 != value))
				{
					this.SendPropertyChanging();
					this._原名 = value;
					this.SendPropertyChanged("原名");
				}
			}
		}
		
		/// <summary>
		/// A short cannot be null, so the SmallInt NOT NULL column i needs no CanBeNull setting,
		/// and a new 工作 sends 0 unless i is set.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_i", DbType="SmallInt NOT NULL")]
		public short i
		{
			get
			{
				return this._i;
			}
			set
			{
				if ((this._i != value))
				{
					this.SendPropertyChanging();
					this._i = value;
					this.SendPropertyChanged("i");
				}
			}
		}
		
		/// <summary>
		/// 表 is an optional NVarChar(8) here. 附件.表 has the same width but is required there.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_表", DbType="NVarChar(8)")]
		public string 表
		{
			get
			{
				return this._表;
			}
			set
			{
				if ((this._表 != value))
				{
					this.SendPropertyChanging();
					this._表 = value;
					this.SendPropertyChanged("表");
				}
			}
		}
		
		/// <summary>
		/// The bool? guard uses lifted comparison. Null to null counts as no change, while null to
		/// false, or false to null, is a change and raises both events.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_末级", DbType="Bit")]
		public System.Nullable<bool> 末级
		{
			get
			{
				return this._末级;
			}
			set
			{
				if ((this._末级 != value))
				{
					this.SendPropertyChanging();
					this._末级 = value;
					this.SendPropertyChanged("末级");
				}
			}
		}
		
		/// <summary>
		/// A bool? cannot be used directly as a condition, so code reading 可签 needs ?? or .Value
		/// and has to decide what null means.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_可签", DbType="Bit")]
		public System.Nullable<bool> 可签
		{
			get
			{
				return this._可签;
			}
			set
			{
				if ((this._可签 != value))
				{
					this.SendPropertyChanging();
					this._可签 = value;
					this.SendPropertyChanged("可签");
				}
			}
		}
		
		/// <summary>
		/// 备注 allows only 20 characters here, against 32 or 64 in the 备注 columns of the other
		/// classes.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(20)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		/// <summary>
		/// LINQ to SQL's change tracking listens to PropertyChanging. PropertyChanged is there for
		/// other listeners, such as data binding.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual, so a subclass can hook every pending change. The null test makes the call a
		/// no-op while nothing listens, as for a new 工作 not yet attached to a DataContext.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Builds a fresh args object on each call because, unlike Changing, this event names the
		/// property that changed. Handlers run synchronously on the thread that called the setter.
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
	/// Maps dbo.职员. AccountController.Login looks rows up by 姓名 and PW and keeps the matched row's
	/// 姓名 and ID in Session, so these columns feed the signed-in state.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.职员")]
	public class 职员 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// _ID is 0 on a new 职员. It receives the server's IDENTITY value only when SubmitChanges
		/// inserts the row and AutoSync copies the value back.
		/// </summary>
		private int _ID;
		
		private string _姓名;
		
		private string _PW;
		
		private string _手机;
		
		private string _岗位;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private string _组织ID;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		public 职员()
		{
		}
		
		/// <summary>
		/// IsDbGenerated leaves ID out of the INSERT, so a value set before insertion is not sent.
		/// AutoSync.OnInsert then reads the generated value back into _ID, so code can use it right
		/// after SubmitChanges; this is the ID that Login later stores in Session.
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
		
		/// <summary>
		/// 姓名 is NVarChar(4) NOT NULL, so a name of five or more characters cannot be saved. Login
		/// compares it with SQL equality, where the column's collation decides whether case
		/// matters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_姓名", DbType="NVarChar(4) NOT NULL", CanBeNull=false)]
		public string 姓名
		{
			get
			{
				return this._姓名;
			}
			set
			{
				if ((this._姓名 != value))
				{
					this.SendPropertyChanging();
					this._姓名 = value;
					this.SendPropertyChanged("姓名");
				}
			}
		}
		
		/// <summary>
		/// PW is a nullable, non-Unicode VarChar(20). Login compares it as stored text with the
		/// submitted password, and a password longer than twenty characters cannot be stored.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PW", DbType="VarChar(20)")]
		public string PW
		{
			get
			{
				return this._PW;
			}
			set
			{
				if ((this._PW != value))
				{
					this.SendPropertyChanging();
					this._PW = value;
					this.SendPropertyChanged("PW");
				}
			}
		}
		
		/// <summary>
		/// 手机 is a non-Unicode VarChar(20), so only characters in the column's code page are stored
		/// as entered.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_手机", DbType="VarChar(20)")]
		public string 手机
		{
			get
			{
				return this._手机;
			}
			set
			{
				if ((this._手机 != value))
				{
					this.SendPropertyChanging();
					this._手机 = value;
					this.SendPropertyChanged("手机");
				}
			}
		}
		
		/// <summary>
		/// 岗位 and 部门 are NVarChar(10), the widths of 岗位.名称 and 部门.名称, so a name taken from those
		/// tables always fits. No key links the columns.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_岗位", DbType="NVarChar(10)")]
		public string 岗位
		{
			get
			{
				return this._岗位;
			}
			set
			{
				if ((this._岗位 != value))
				{
					this.SendPropertyChanging();
					this._岗位 = value;
					this.SendPropertyChanged("岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		/// <summary>
		/// 分子ID and 组织ID are nullable VarChar(20), the same width as the matching columns of 分子.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		/// <summary>
		/// 分子简称 is NVarChar(10), as wide as 分子.简称. It sits beside 分子ID, but nothing in this class
		/// keeps the two in step.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织ID", DbType="VarChar(20)")]
		public string 组织ID
		{
			get
			{
				return this._组织ID;
			}
			set
			{
				if ((this._组织ID != value))
				{
					this.SendPropertyChanging();
					this._组织ID = value;
					this.SendPropertyChanged("组织ID");
				}
			}
		}
		
		/// <summary>
		/// 工程ID is int? for a nullable Int column, the type of 工程.ID. The guard treats null and any
		/// number as unequal, so clearing it or setting it from null raises the events.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		/// <summary>
		/// 工程简称 is NVarChar(10), as wide as 工程.简称. It is an independent column and changes only
		/// when code sets it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		/// <summary>
		/// Each entity class declares its own pair of events and its own helpers. There is no
		/// shared base class, so a change to this pattern has to be repeated in every class.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Called by each setter after the write, with the property name spelled as in that
		/// setter's literal.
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
	/// Maps dbo.分子. The key is zi, a caller-assigned SmallInt, not 分子ID. Other tables refer to a 分子
	/// only through 分子ID text, so unless the database keeps 分子ID unique, a lookup by it may return
	/// several rows.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.分子")]
	public class 分子 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// _zi starts at 0. A new 分子 inserted without setting zi takes key 0, and a second such
		/// insert fails on the primary key.
		/// </summary>
		private short _zi;
		
		private string _分子ID;
		
		private string _简称;
		
		private string _名称;
		
		private string _组织ID;
		
		public 分子()
		{
		}
		
		/// <summary>
		/// With IsPrimaryKey and no IsDbGenerated, LINQ to SQL sends zi in the INSERT as set. Once
		/// the entity is tracked, zi cannot be changed, because LINQ to SQL refuses changes to a
		/// member that defines an object's identity.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short zi
		{
			get
			{
				return this._zi;
			}
			set
			{
				if ((this._zi != value))
				{
					this.SendPropertyChanging();
					this._zi = value;
					this.SendPropertyChanged("zi");
				}
			}
		}
		
		/// <summary>
		/// 分子ID is required here (VarChar(20) NOT NULL), while the 分子ID columns elsewhere in this
		/// file are nullable.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20) NOT NULL", CanBeNull=false)]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		/// <summary>
		/// 简称 is NVarChar(10) NOT NULL. The 分子简称 columns in other tables have the same width, so a
		/// 简称 copied there always fits.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_简称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 简称
		{
			get
			{
				return this._简称;
			}
			set
			{
				if ((this._简称 != value))
				{
					this.SendPropertyChanging();
					this._简称 = value;
					this.SendPropertyChanged("简称");
				}
			}
		}
		
		/// <summary>
		/// 名称 is optional and allows 24 characters, more than 简称.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(24)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// 组织ID is a nullable VarChar(20), the same type as 职员.组织ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织ID", DbType="VarChar(20)")]
		public string 组织ID
		{
			get
			{
				return this._组织ID;
			}
			set
			{
				if ((this._组织ID != value))
				{
					this.SendPropertyChanging();
					this._组织ID = value;
					this.SendPropertyChanged("组织ID");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// The same shared-args pattern as the other classes: one static object per class, not one
		/// per instance or per property.
		/// </summary>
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

	/// <summary>
	/// Maps dbo.部门: a generated Int key, a required 名称 and an optional 分子ID. Other tables keep 部门
	/// as NVarChar(10) name text, not as this ID, so matching them goes through 名称.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.部门")]
	public class 部门 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// _ID is 0 until the INSERT runs and AutoSync reads the IDENTITY value back.
		/// </summary>
		private int _ID;
		
		private string _名称;
		
		private string _分子ID;
		
		public 部门()
		{
		}
		
		/// <summary>
		/// IsDbGenerated excludes ID from the INSERT. A value assigned beforehand is not stored,
		/// and the server's number replaces it once the insert completes.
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
		
		/// <summary>
		/// 名称 is NVarChar(10) NOT NULL, the text that other tables store in their 部门 columns, which
		/// have the same width.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// 分子ID is nullable, so a 部门 can be saved without it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// A new 部门 raises nothing until something subscribes. LINQ to SQL subscribes once the
		/// DataContext tracks the object, for instance after it has been loaded or attached.
		/// </summary>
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

	/// <summary>
	/// Maps dbo.岗位, which keeps its own 部门 name column beside 名称 and 分子ID. As with 部门, the key is a
	/// generated Int that the other tables do not store.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.岗位")]
	public class 岗位 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private string _名称;
		
		private string _部门;
		
		private string _分子ID;
		
		public 岗位()
		{
		}
		
		/// <summary>
		/// A generated key, read back into _ID on insert through AutoSync.OnInsert and not
		/// refreshed after later updates.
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
		
		/// <summary>
		/// 名称 is NVarChar(10) NOT NULL, the width of the 岗位 columns in 职员, 流程 and 签批, which hold
		/// this text rather than the ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// 部门 is nullable NVarChar(10) text. No association turns it into a reference to a 部门 row.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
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
		
		/// <summary>
		/// A new args object is created on each call, so two quick changes give two separate event
		/// objects, each with its own property name.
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
	/// Maps dbo.流程. 签批 repeats the gz, 序号, 岗位, 评审内容, 动作 and 流转 columns with identical SQL and CLR
	/// types, so values read here can be assigned there without conversion.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.流程")]
	public class 流程 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		/// <summary>
		/// _gz is a short for a SmallInt NOT NULL column and stays 0 until set.
		/// </summary>
		private short _gz;
		
		/// <summary>
		/// _序号 is a byte for a TinyInt NOT NULL column, limited to 0..255. An int cast to byte in
		/// unchecked code wraps, so (byte)256 becomes 0 before it reaches the setter.
		/// </summary>
		private byte _序号;
		
		private string _岗位;
		
		private string _评审内容;
		
		private string _条件;
		
		private string _动作;
		
		private System.Nullable<bool> _流转;
		
		public 流程()
		{
		}
		
		/// <summary>
		/// A generated Int key whose server value is read back into _ID on insert.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		/// <summary>
		/// 序号 is not part of the key; only ID is. Two 流程 rows may therefore share gz and 序号 unless
		/// the database itself forbids it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="TinyInt NOT NULL")]
		public byte 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		/// <summary>
		/// 岗位 is required: NVarChar(10) NOT NULL with CanBeNull=false, so a 流程 saved without a 岗位
		/// fails at insert.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_岗位", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 岗位
		{
			get
			{
				return this._岗位;
			}
			set
			{
				if ((this._岗位 != value))
				{
					this.SendPropertyChanging();
					this._岗位 = value;
					this.SendPropertyChanged("岗位");
				}
			}
		}
		
		/// <summary>
		/// 评审内容 is optional and holds up to 50 Unicode characters, the same as 签批.评审内容.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_评审内容", DbType="NVarChar(50)")]
		public string 评审内容
		{
			get
			{
				return this._评审内容;
			}
			set
			{
				if ((this._评审内容 != value))
				{
					this.SendPropertyChanging();
					this._评审内容 = value;
					this.SendPropertyChanged("评审内容");
				}
			}
		}
		
		/// <summary>
		/// 条件 is VarChar(100), the only non-Unicode text column in this class, so characters
		/// outside the column's code page are not stored as entered.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_条件", DbType="VarChar(100)")]
		public string 条件
		{
			get
			{
				return this._条件;
			}
			set
			{
				if ((this._条件 != value))
				{
					this.SendPropertyChanging();
					this._条件 = value;
					this.SendPropertyChanged("条件");
				}
			}
		}
		
		/// <summary>
		/// 动作 is NVarChar(64), the same type as 签批.动作.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_动作", DbType="NVarChar(64)")]
		public string 动作
		{
			get
			{
				return this._动作;
			}
			set
			{
				if ((this._动作 != value))
				{
					this.SendPropertyChanging();
					this._动作 = value;
					this.SendPropertyChanged("动作");
				}
			}
		}
		
		/// <summary>
		/// 流转 is a nullable Bit, so a 流程 row may leave it NULL, and code reading it has to decide
		/// what null means.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_流转", DbType="Bit")]
		public System.Nullable<bool> 流转
		{
			get
			{
				return this._流转;
			}
			set
			{
				if ((this._流转 != value))
				{
					this.SendPropertyChanging();
					this._流转 = value;
					this.SendPropertyChanged("流转");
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
		
		/// <summary>
		/// Only setters call this, so loading a 流程 from the database raises no PropertyChanged.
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
	/// Maps dbo.签批. Each row has its own generated ID and refers elsewhere only through the int 单ID
	/// and the short gz. No association is mapped, so nothing here checks that 单ID names an
	/// existing row.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.签批")]
	public class 签批 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		/// <summary>
		/// _单ID is Int NOT NULL and 0 until set, so a 签批 inserted without it is saved with 单ID 0.
		/// </summary>
		private int _单ID;
		
		/// <summary>
		/// _序号 is a byte, like 流程.序号, so both hold 0..255 and copy across unchanged.
		/// </summary>
		private byte _序号;
		
		private string _岗位;
		
		private string _评审内容;
		
		/// <summary>
		/// 签批意见 holds up to 200 characters and 存档意见 up to 255. Longer text is rejected by SQL
		/// Server under its default settings.
		/// </summary>
		private string _签批意见;
		
		private string _签字人;
		
		/// <summary>
		/// 签字日期 and 待签时间 map to SQL DateTime, not SmallDateTime, so they keep seconds, rounded to
		/// SQL DateTime's steps of about three milliseconds.
		/// </summary>
		private System.Nullable<System.DateTime> _签字日期;
		
		/// <summary>
		/// _待签 is a plain bool because this Bit column is NOT NULL, unlike the nullable 待签 on the
		/// document tables. A new 签批 starts as false.
		/// </summary>
		private bool _待签;
		
		private System.Nullable<System.DateTime> _待签时间;
		
		private System.Nullable<bool> _流转;
		
		private string _动作;
		
		private string _存档意见;
		
		public 签批()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		/// <summary>
		/// 单ID is a plain Int NOT NULL with no key role, so many 签批 rows may share one 单ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL")]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="TinyInt NOT NULL")]
		public byte 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		/// <summary>
		/// 岗位 is required, NVarChar(10) NOT NULL, as in 流程.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_岗位", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 岗位
		{
			get
			{
				return this._岗位;
			}
			set
			{
				if ((this._岗位 != value))
				{
					this.SendPropertyChanging();
					this._岗位 = value;
					this.SendPropertyChanged("岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_评审内容", DbType="NVarChar(50)")]
		public string 评审内容
		{
			get
			{
				return this._评审内容;
			}
			set
			{
				if ((this._评审内容 != value))
				{
					this.SendPropertyChanging();
					this._评审内容 = value;
					this.SendPropertyChanged("评审内容");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批意见", DbType="NVarChar(200)")]
		public string 签批意见
		{
			get
			{
				return this._签批意见;
			}
			set
			{
				if ((this._签批意见 != value))
				{
					this.SendPropertyChanging();
					this._签批意见 = value;
					this.SendPropertyChanged("签批意见");
				}
			}
		}
		
		/// <summary>
		/// 签字人 is NVarChar(4), as wide as 职员.姓名, so any stored staff name fits; it holds text, not
		/// a staff ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签字人", DbType="NVarChar(4)")]
		public string 签字人
		{
			get
			{
				return this._签字人;
			}
			set
			{
				if ((this._签字人 != value))
				{
					this.SendPropertyChanging();
					this._签字人 = value;
					this.SendPropertyChanged("签字人");
				}
			}
		}
		
		/// <summary>
		/// A null 签字日期 stores NULL. A value before SQL DateTime's lower bound, such as
		/// default(DateTime), cannot be saved.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签字日期", DbType="DateTime")]
		public System.Nullable<System.DateTime> 签字日期
		{
			get
			{
				return this._签字日期;
			}
			set
			{
				if ((this._签字日期 != value))
				{
					this.SendPropertyChanging();
					this._签字日期 = value;
					this.SendPropertyChanged("签字日期");
				}
			}
		}
		
		/// <summary>
		/// For a plain bool, the guard fires only on a real flip between false and true, so setting
		/// false on a new 签批 raises nothing.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit NOT NULL")]
		public bool 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		/// <summary>
		/// 待签时间 is a nullable DateTime, separate from 待签. Nothing in this class sets one when the
		/// other changes.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签时间", DbType="DateTime")]
		public System.Nullable<System.DateTime> 待签时间
		{
			get
			{
				return this._待签时间;
			}
			set
			{
				if ((this._待签时间 != value))
				{
					this.SendPropertyChanging();
					this._待签时间 = value;
					this.SendPropertyChanged("待签时间");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_流转", DbType="Bit")]
		public System.Nullable<bool> 流转
		{
			get
			{
				return this._流转;
			}
			set
			{
				if ((this._流转 != value))
				{
					this.SendPropertyChanging();
					this._流转 = value;
					this.SendPropertyChanged("流转");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_动作", DbType="NVarChar(64)")]
		public string 动作
		{
			get
			{
				return this._动作;
			}
			set
			{
				if ((this._动作 != value))
				{
					this.SendPropertyChanging();
					this._动作 = value;
					this.SendPropertyChanged("动作");
				}
			}
		}
		
		/// <summary>
		/// 存档意见 is NVarChar(255), the widest text column in this class.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_存档意见", DbType="NVarChar(255)")]
		public string 存档意见
		{
			get
			{
				return this._存档意见;
			}
			set
			{
				if ((this._存档意见 != value))
				{
					this.SendPropertyChanging();
					this._存档意见 = value;
					this.SendPropertyChanged("存档意见");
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

	/// <summary>
	/// Maps dbo.附件. A row carries file content in an Image column, plus a required 表 name, an int
	/// ri and an optional 序. Nothing here ties 表 and ri to any particular table or row.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.附件")]
	public class 附件 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		/// <summary>
		/// _表 is required text of at most 8 characters, the same width as 工作.表.
		/// </summary>
		private string _表;
		
		private int _ri;
		
		/// <summary>
		/// _序 is a byte?, so it holds null or 0..255.
		/// </summary>
		private System.Nullable<byte> _序;
		
		private string _名称;
		
		private System.Nullable<System.DateTime> _日期;
		
		private System.Nullable<int> _大小;
		
		/// <summary>
		/// _文件 is a plain Binary rather than Link&lt;Binary&gt;, so the Image content is loaded
		/// with every query that selects whole 附件 rows instead of being deferred.
		/// </summary>
		private System.Data.Linq.Binary _文件;
		
		public 附件()
		{
		}
		
		/// <summary>
		/// A generated Int key. The content lives in the same row, so inserting a 附件 sends the
		/// whole file in one INSERT.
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
		
		/// <summary>
		/// 表 is required here (CanBeNull=false), while 工作.表 is optional.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_表", DbType="NVarChar(8) NOT NULL", CanBeNull=false)]
		public string 表
		{
			get
			{
				return this._表;
			}
			set
			{
				if ((this._表 != value))
				{
					this.SendPropertyChanging();
					this._表 = value;
					this.SendPropertyChanged("表");
				}
			}
		}
		
		/// <summary>
		/// ri is Int NOT NULL and 0 when unset. It is not a key, so many 附件 rows may carry the same
		/// 表 and ri.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ri", DbType="Int NOT NULL")]
		public int ri
		{
			get
			{
				return this._ri;
			}
			set
			{
				if ((this._ri != value))
				{
					this.SendPropertyChanging();
					this._ri = value;
					this.SendPropertyChanged("ri");
				}
			}
		}
		
		/// <summary>
		/// 序 is an optional TinyInt. With no key on it, two 附件 rows can share the same 序.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序", DbType="TinyInt")]
		public System.Nullable<byte> 序
		{
			get
			{
				return this._序;
			}
			set
			{
				if ((this._序 != value))
				{
					this.SendPropertyChanging();
					this._序 = value;
					this.SendPropertyChanged("序");
				}
			}
		}
		
		/// <summary>
		/// 名称 is optional and allows 64 characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(64)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// 日期 is SmallDateTime, which has minute precision: seconds are rounded to the nearest
		/// minute, and values outside SmallDateTime's range cannot be saved. Null stays NULL.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// 大小 is a separate nullable Int. Nothing computes it from 文件's length, so the two agree
		/// only if the caller sets both.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
				}
			}
		}
		
		/// <summary>
		/// UpdateCheck.Never leaves 文件 out of the optimistic-concurrency comparison when an updated
		/// 附件 is written. SQL Server cannot compare Image values with =, and the other columns
		/// still take part in the check.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_文件", DbType="Image", UpdateCheck=UpdateCheck.Never)]
		public System.Data.Linq.Binary 文件
		{
			get
			{
				return this._文件;
			}
			set
			{
				if ((this._文件 != value))
				{
					this.SendPropertyChanging();
					this._文件 = value;
					this.SendPropertyChanged("文件");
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

	/// <summary>
	/// Maps dbo.文件, the first of several classes that share one block of columns with the same SQL
	/// types: gz, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 签批日期, 待签, 待签岗位, 附件 and 大小. Each of these classes has
	/// its own IDENTITY ID, so the same ID value in two of these tables refers to unrelated rows.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.文件")]
	public class 文件 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		/// <summary>
		/// _日期 is a non-nullable DateTime for a SmallDateTime NOT NULL column. Its default value is
		/// year 1, outside SmallDateTime's range, so a 文件 inserted without setting 日期 fails.
		/// </summary>
		private System.DateTime _日期;
		
		private string _类别;
		
		private string _名称;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 文件()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		/// <summary>
		/// 编号 is required (VarChar(10) NOT NULL) but is not a key, so this class does not stop two
		/// rows from sharing a 编号.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime rounds to the nearest minute: 10:15:40 is stored as 10:16 and 10:15:20 as
		/// 10:15. A reloaded 文件 can therefore differ from the value that was set.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		/// <summary>
		/// 名称 and 备注 are optional and allow 64 characters each.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(64)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		/// <summary>
		/// 经办人 is NVarChar(4), the width of 职员.姓名, so any stored staff name fits. It is text, not a
		/// staff ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		/// <summary>
		/// 部门 has the width of 部门.名称, and 分子ID and 分子简称 match 分子's columns. Nothing in this class
		/// keeps them in step with those tables.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		/// <summary>
		/// 签批日期 is a nullable SmallDateTime. Null leaves the column NULL, and a set value is
		/// rounded to the minute.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		/// <summary>
		/// 待签 is bool? here, so rows can be true, false or NULL. In a LINQ to SQL filter, 待签 ==
		/// true does not match NULL rows.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		/// <summary>
		/// 待签岗位 allows 128 characters, far more than one 10-character 岗位 name.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		/// <summary>
		/// 附件 here is a nullable TinyInt number (byte?, null or 0..255), not a link to the 附件
		/// class.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.文员")]
	public class 文员 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _文件ID;
		
		private int _职员ID;
		
		private string _姓名;
		
		public 文员()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_文件ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 文件ID
		{
			get
			{
				return this._文件ID;
			}
			set
			{
				if ((this._文件ID != value))
				{
					this.SendPropertyChanging();
					this._文件ID = value;
					this.SendPropertyChanged("文件ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_职员ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 职员ID
		{
			get
			{
				return this._职员ID;
			}
			set
			{
				if ((this._职员ID != value))
				{
					this.SendPropertyChanging();
					this._职员ID = value;
					this.SendPropertyChanged("职员ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_姓名", DbType="NVarChar(4)")]
		public string 姓名
		{
			get
			{
				return this._姓名;
			}
			set
			{
				if ((this._姓名 != value))
				{
					this.SendPropertyChanging();
					this._姓名 = value;
					this.SendPropertyChanged("姓名");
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

	/// <summary>
	/// Maps dbo.工程: the shared document columns plus 名称, 简称, 开工日期, 竣工日期 and a Money 合同额. Its Int ID
	/// has the type held by the nullable 工程ID columns of 职员, 合同, 单, 单请, 作单, 发票 and 结价, though no
	/// association enforces that link.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.工程")]
	public class 工程 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		/// <summary>
		/// _日期 needs a real value before insert, because the default DateTime is outside the range
		/// of a SmallDateTime NOT NULL column.
		/// </summary>
		private System.DateTime _日期;
		
		private string _名称;
		
		private string _简称;
		
		/// <summary>
		/// 开工日期 and 竣工日期 are nullable SmallDateTime. Nothing here checks that one comes before the
		/// other.
		/// </summary>
		private System.Nullable<System.DateTime> _开工日期;
		
		private System.Nullable<System.DateTime> _竣工日期;
		
		/// <summary>
		/// _合同额 is a decimal? mapped to Money, which keeps four digits after the point and spans
		/// about ±922 trillion. A larger decimal cannot be saved.
		/// </summary>
		private System.Nullable<decimal> _合同额;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 工程()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		/// <summary>
		/// 编号 holds at most ten non-Unicode characters, and a null is refused at insert.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// 名称 allows 64 characters, wider than the 10-character 简称.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(64)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// 简称 is NVarChar(10), the width of every 工程简称 column in this file, so a 简称 copied into
		/// them always fits.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_简称", DbType="NVarChar(10)")]
		public string 简称
		{
			get
			{
				return this._简称;
			}
			set
			{
				if ((this._简称 != value))
				{
					this.SendPropertyChanging();
					this._简称 = value;
					this.SendPropertyChanged("简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开工日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 开工日期
		{
			get
			{
				return this._开工日期;
			}
			set
			{
				if ((this._开工日期 != value))
				{
					this.SendPropertyChanging();
					this._开工日期 = value;
					this.SendPropertyChanged("开工日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_竣工日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 竣工日期
		{
			get
			{
				return this._竣工日期;
			}
			set
			{
				if ((this._竣工日期 != value))
				{
					this.SendPropertyChanging();
					this._竣工日期 = value;
					this.SendPropertyChanged("竣工日期");
				}
			}
		}
		
		/// <summary>
		/// 合同额 has the same Money type as 合同.合同额, so values pass between them without loss.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同额", DbType="Money")]
		public System.Nullable<decimal> 合同额
		{
			get
			{
				return this._合同额;
			}
			set
			{
				if ((this._合同额 != value))
				{
					this.SendPropertyChanging();
					this._合同额 = value;
					this.SendPropertyChanged("合同额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		/// <summary>
		/// 待签 is a bool?, so NULL, false and true are three distinct stored states that filters
		/// have to treat separately.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.供方: the shared document columns plus 名称, 类别, 开户行, 账号 and 税号. Its Int ID has the
	/// type of the nullable 供方ID columns in 合同 and 发票.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.供方")]
	public class 供方 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		/// <summary>
		/// _日期 must hold a value within SmallDateTime's range before insert, because the default
		/// DateTime cannot be stored.
		/// </summary>
		private System.DateTime _日期;
		
		private string _名称;
		
		private string _类别;
		
		private string _开户行;
		
		private string _账号;
		
		private string _税号;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 供方()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// 名称 is NVarChar(24), the width of the 供方名称 columns in 合同, 发票 and 结价, so a name copied
		/// there fits.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(24)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		/// <summary>
		/// 开户行 is Unicode NVarChar(30), while 账号 and 税号 below are non-Unicode VarChar.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开户行", DbType="NVarChar(30)")]
		public string 开户行
		{
			get
			{
				return this._开户行;
			}
			set
			{
				if ((this._开户行 != value))
				{
					this.SendPropertyChanging();
					this._开户行 = value;
					this.SendPropertyChanged("开户行");
				}
			}
		}
		
		/// <summary>
		/// 账号 is VarChar(30). Characters outside the column's code page are not stored as entered.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_账号", DbType="VarChar(30)")]
		public string 账号
		{
			get
			{
				return this._账号;
			}
			set
			{
				if ((this._账号 != value))
				{
					this.SendPropertyChanging();
					this._账号 = value;
					this.SendPropertyChanged("账号");
				}
			}
		}
		
		/// <summary>
		/// 税号 is VarChar(20). A longer value is rejected by SQL Server under its default settings.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税号", DbType="VarChar(20)")]
		public string 税号
		{
			get
			{
				return this._税号;
			}
			set
			{
				if ((this._税号 != value))
				{
					this.SendPropertyChanging();
					this._税号 = value;
					this.SendPropertyChanged("税号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		/// <summary>
		/// 待签 is nullable here, as on the other document tables, unlike the NOT NULL 签批.待签.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.合同, which holds both 工程ID with 工程简称 and 供方ID with 供方名称. The names are separate
	/// columns, so nothing in this class updates them when a 工程 or 供方 row changes.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.合同")]
	public class 合同 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private string _名称;
		
		private string _类别;
		
		/// <summary>
		/// _工程ID and _供方ID are int? for nullable Int columns, matching the generated keys of 工程 and
		/// 供方. Null stores NULL.
		/// </summary>
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		private System.Nullable<int> _供方ID;
		
		private string _供方名称;
		
		private System.Nullable<decimal> _合同额;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 合同()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		/// <summary>
		/// 编号 is VarChar(10) NOT NULL. 结价.合同编号 is VarChar(20), so any 编号 stored here fits there.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// 名称 allows 50 characters here, fewer than the 64 of 工程.名称 and 文件.名称.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(50)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		/// <summary>
		/// 供方ID is a nullable Int, the same type as 供方.ID and 发票.供方ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方ID", DbType="Int")]
		public System.Nullable<int> 供方ID
		{
			get
			{
				return this._供方ID;
			}
			set
			{
				if ((this._供方ID != value))
				{
					this.SendPropertyChanging();
					this._供方ID = value;
					this.SendPropertyChanged("供方ID");
				}
			}
		}
		
		/// <summary>
		/// 供方名称 is NVarChar(24), the width of 供方.名称.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
		public string 供方名称
		{
			get
			{
				return this._供方名称;
			}
			set
			{
				if ((this._供方名称 != value))
				{
					this.SendPropertyChanging();
					this._供方名称 = value;
					this.SendPropertyChanged("供方名称");
				}
			}
		}
		
		/// <summary>
		/// 合同额 is nullable Money, like 工程.合同额, with four decimal places.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同额", DbType="Money")]
		public System.Nullable<decimal> 合同额
		{
			get
			{
				return this._合同额;
			}
			set
			{
				if ((this._合同额 != value))
				{
					this.SendPropertyChanging();
					this._合同额 = value;
					this.SendPropertyChanged("合同额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		/// <summary>
		/// 签批日期 is SmallDateTime, unlike 签批's DateTime 签字日期, so it carries minutes but no seconds.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.单. 单请 and 作单 below declare the same columns with the same SQL types, but each maps
	/// its own table with its own IDENTITY, so an ID identifies a row within only one of the three.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.单")]
	public class 单 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private string _类别;
		
		private string _主题;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		/// <summary>
		/// _合价 is a decimal? for a Money column. This class stores it as given and sums nothing
		/// from detail rows.
		/// </summary>
		private System.Nullable<decimal> _合价;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 单()
		{
		}
		
		/// <summary>
		/// A generated Int key. 签批.单ID and the detail tables' 单ID columns have the same Int type,
		/// but no mapping says which table they refer to.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		/// <summary>
		/// 日期 keeps minute precision, so a DateTime with seconds that is set, saved and reloaded
		/// comes back different and no longer compares equal to the original.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		/// <summary>
		/// 主题 is optional and holds up to 50 Unicode characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_主题", DbType="NVarChar(50)")]
		public string 主题
		{
			get
			{
				return this._主题;
			}
			set
			{
				if ((this._主题 != value))
				{
					this.SendPropertyChanging();
					this._主题 = value;
					this.SendPropertyChanged("主题");
				}
			}
		}
		
		/// <summary>
		/// 工程ID is a nullable Int, with 工程简称 NVarChar(10) beside it. Callers set the two
		/// separately.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		/// <summary>
		/// 合价 is Money with four decimal places, so a decimal such as 12.345678 cannot keep all its
		/// digits.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.单请, column for column the same as 单 and 作单. The classes share no base type or
	/// interface beyond the two notification interfaces, so code written against one of them has to
	/// be repeated for the others.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.单请")]
	public class 单请 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private string _类别;
		
		private string _主题;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		private System.Nullable<decimal> _合价;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 单请()
		{
		}
		
		/// <summary>
		/// Has its own IDENTITY sequence, independent of 单 and 作单.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		/// <summary>
		/// 日期 is a non-nullable SmallDateTime NOT NULL. A new 单请 holds default(DateTime) until it
		/// is set, and the column cannot store that value.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_主题", DbType="NVarChar(50)")]
		public string 主题
		{
			get
			{
				return this._主题;
			}
			set
			{
				if ((this._主题 != value))
				{
					this.SendPropertyChanging();
					this._主题 = value;
					this.SendPropertyChanged("主题");
				}
			}
		}
		
		/// <summary>
		/// 工程ID uses lifted equality, so null never equals any number, either in the guard or in a
		/// C# comparison.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		/// <summary>
		/// 合价 is nullable Money. Null and 0 are different stored values, and the guard treats them
		/// as different.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		/// <summary>
		/// 大小 is a nullable Int beside the TinyInt 附件. Neither is derived from the other here.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.作单, the third class with the same columns as 单. Apart from the class name, only the
	/// TableAttribute name sets it apart.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.作单")]
	public class 作单 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private string _类别;
		
		private string _主题;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		private System.Nullable<decimal> _合价;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 作单()
		{
		}
		
		/// <summary>
		/// The generated key is read back once after insert, because AutoSync.OnInsert does not
		/// refresh it on later updates.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		/// <summary>
		/// 日期 is required. SmallDateTime NOT NULL also rejects values beyond SmallDateTime's upper
		/// bound, which a .NET DateTime can hold.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_主题", DbType="NVarChar(50)")]
		public string 主题
		{
			get
			{
				return this._主题;
			}
			set
			{
				if ((this._主题 != value))
				{
					this.SendPropertyChanging();
					this._主题 = value;
					this.SendPropertyChanged("主题");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		/// <summary>
		/// For 合价, changing 100 to 100.0000 is no change to the guard, because decimal equality
		/// ignores trailing zeros.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.印章: the shared document columns plus 名称, 类别 and 保管人.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.印章")]
	public class 印章 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private string _名称;
		
		private string _类别;
		
		/// <summary>
		/// _保管人 is NVarChar(4), as wide as 职员.姓名. It is name text, not a staff ID.
		/// </summary>
		private string _保管人;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 印章()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// 名称 is optional and allows 24 characters here.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(24)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// 类别 is an optional NVarChar(10). 证件.类别 is narrower, at 8.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_保管人", DbType="NVarChar(4)")]
		public string 保管人
		{
			get
			{
				return this._保管人;
			}
			set
			{
				if ((this._保管人 != value))
				{
					this.SendPropertyChanging();
					this._保管人 = value;
					this.SendPropertyChanged("保管人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.证件: the shared document columns plus 名称, 类别, 持有人 and 有效日期.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.证件")]
	public class 证件 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private string _名称;
		
		private string _类别;
		
		private string _持有人;
		
		private System.Nullable<System.DateTime> _有效日期;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 证件()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(24)")]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// 类别 is NVarChar(8) here, two characters narrower than the 类别 columns of the other
		/// classes.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(8)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		/// <summary>
		/// 持有人 is NVarChar(4), the width of 职员.姓名.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_持有人", DbType="NVarChar(4)")]
		public string 持有人
		{
			get
			{
				return this._持有人;
			}
			set
			{
				if ((this._持有人 != value))
				{
					this.SendPropertyChanging();
					this._持有人 = value;
					this.SendPropertyChanged("持有人");
				}
			}
		}
		
		/// <summary>
		/// 有效日期 is a nullable SmallDateTime with minute precision, and null stores NULL. Nothing
		/// here compares it with the current date.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_有效日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 有效日期
		{
			get
			{
				return this._有效日期;
			}
			set
			{
				if ((this._有效日期 != value))
				{
					this.SendPropertyChanging();
					this._有效日期 = value;
					this.SendPropertyChanged("有效日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.发票: the shared document columns plus 工程ID and 工程简称, 供方ID and 供方名称, and two Money
	/// amounts, 金额 and 税额. No total of the two is stored or computed here.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.发票")]
	public class 发票 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		private System.Nullable<int> _供方ID;
		
		private string _供方名称;
		
		/// <summary>
		/// _金额 and _税额 are separate decimal? fields. Code that adds them has to handle null,
		/// because 100 + null is null under lifted decimal arithmetic.
		/// </summary>
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _税额;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 发票()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		/// <summary>
		/// 供方ID is a nullable Int matching 供方.ID, and 供方名称 is NVarChar(24), matching 供方.名称.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方ID", DbType="Int")]
		public System.Nullable<int> 供方ID
		{
			get
			{
				return this._供方ID;
			}
			set
			{
				if ((this._供方ID != value))
				{
					this.SendPropertyChanging();
					this._供方ID = value;
					this.SendPropertyChanged("供方ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
		public string 供方名称
		{
			get
			{
				return this._供方名称;
			}
			set
			{
				if ((this._供方名称 != value))
				{
					this.SendPropertyChanging();
					this._供方名称 = value;
					this.SendPropertyChanged("供方名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_金额", DbType="Money")]
		public System.Nullable<decimal> 金额
		{
			get
			{
				return this._金额;
			}
			set
			{
				if ((this._金额 != value))
				{
					this.SendPropertyChanging();
					this._金额 = value;
					this.SendPropertyChanged("金额");
				}
			}
		}
		
		/// <summary>
		/// 税额 is nullable Money. Nothing here checks it against 金额.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税额", DbType="Money")]
		public System.Nullable<decimal> 税额
		{
			get
			{
				return this._税额;
			}
			set
			{
				if ((this._税额 != value))
				{
					this.SendPropertyChanging();
					this._税额 = value;
					this.SendPropertyChanged("税额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.结价: the shared document columns plus 工程ID and 工程简称, 合同ID and 合同编号, 供方名称, and a
	/// Money 金额.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.结价")]
	public class 结价 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		/// <summary>
		/// _合同ID is an int? that matches 合同's generated Int key. Null stores NULL.
		/// </summary>
		private System.Nullable<int> _合同ID;
		
		/// <summary>
		/// _合同编号 is VarChar(20), wider than 合同.编号's VarChar(10), so any 合同 编号 fits.
		/// </summary>
		private string _合同编号;
		
		private string _供方名称;
		
		private System.Nullable<decimal> _金额;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 结价()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同ID", DbType="Int")]
		public System.Nullable<int> 合同ID
		{
			get
			{
				return this._合同ID;
			}
			set
			{
				if ((this._合同ID != value))
				{
					this.SendPropertyChanging();
					this._合同ID = value;
					this.SendPropertyChanged("合同ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同编号", DbType="VarChar(20)")]
		public string 合同编号
		{
			get
			{
				return this._合同编号;
			}
			set
			{
				if ((this._合同编号 != value))
				{
					this.SendPropertyChanging();
					this._合同编号 = value;
					this.SendPropertyChanged("合同编号");
				}
			}
		}
		
		/// <summary>
		/// 供方名称 is NVarChar(24). It is stored here without a 供方ID column, unlike in 合同 and 发票.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
		public string 供方名称
		{
			get
			{
				return this._供方名称;
			}
			set
			{
				if ((this._供方名称 != value))
				{
					this.SendPropertyChanging();
					this._供方名称 = value;
					this.SendPropertyChanged("供方名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_金额", DbType="Money")]
		public System.Nullable<decimal> 金额
		{
			get
			{
				return this._金额;
			}
			set
			{
				if ((this._金额 != value))
				{
					this.SendPropertyChanging();
					this._金额 = value;
					this.SendPropertyChanged("金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.凭证: the shared document columns plus 账套ID, 摘要 and two Money amounts, 借方 and 贷方.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.凭证")]
	public class 凭证 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private short _gz;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		/// <summary>
		/// _账套ID is a short? to match 账套.ID, a SmallInt. Null stores NULL.
		/// </summary>
		private System.Nullable<short> _账套ID;
		
		private string _摘要;
		
		/// <summary>
		/// _借方 and _贷方 are independent. Nothing in this class checks that they balance or that one
		/// is null when the other is set.
		/// </summary>
		private System.Nullable<decimal> _借方;
		
		private System.Nullable<decimal> _贷方;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		public 凭证()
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_账套ID", DbType="SmallInt")]
		public System.Nullable<short> 账套ID
		{
			get
			{
				return this._账套ID;
			}
			set
			{
				if ((this._账套ID != value))
				{
					this.SendPropertyChanging();
					this._账套ID = value;
					this.SendPropertyChanged("账套ID");
				}
			}
		}
		
		/// <summary>
		/// 摘要 is optional and holds up to 50 Unicode characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_摘要", DbType="NVarChar(50)")]
		public string 摘要
		{
			get
			{
				return this._摘要;
			}
			set
			{
				if ((this._摘要 != value))
				{
					this.SendPropertyChanging();
					this._摘要 = value;
					this.SendPropertyChanged("摘要");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_借方", DbType="Money")]
		public System.Nullable<decimal> 借方
		{
			get
			{
				return this._借方;
			}
			set
			{
				if ((this._借方 != value))
				{
					this.SendPropertyChanging();
					this._借方 = value;
					this.SendPropertyChanged("借方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_贷方", DbType="Money")]
		public System.Nullable<decimal> 贷方
		{
			get
			{
				return this._贷方;
			}
			set
			{
				if ((this._贷方 != value))
				{
					this.SendPropertyChanging();
					this._贷方 = value;
					this.SendPropertyChanged("贷方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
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

	/// <summary>
	/// Maps dbo.账套, keyed by a caller-assigned SmallInt ID. 凭证.账套ID holds values of the same type.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.账套")]
	public class 账套 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// _ID is 0 until set. With no IsDbGenerated, a 账套 inserted without an ID uses 0, and a
		/// second such insert fails on the key.
		/// </summary>
		private short _ID;
		
		private string _名称;
		
		private string _分子ID;
		
		public 账套()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short ID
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
		
		/// <summary>
		/// 名称 is required: NVarChar(24) NOT NULL.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(24) NOT NULL", CanBeNull=false)]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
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

	/// <summary>
	/// Maps dbo.材料. 收料 and 发料 carry 材料编号, 名称与规格 and 单位 columns of the same widths, so these values
	/// fit when copied onto a line.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.材料")]
	public class 材料 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private string _编号;
		
		private string _名称与规格;
		
		private string _单位;
		
		private System.Nullable<decimal> _单价;
		
		public 材料()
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
		
		/// <summary>
		/// 编号 is required but is not a key. 收料.材料编号 and 发料.材料编号 share its VarChar(10) type.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称与规格", DbType="NVarChar(80)")]
		public string 名称与规格
		{
			get
			{
				return this._名称与规格;
			}
			set
			{
				if ((this._名称与规格 != value))
				{
					this.SendPropertyChanging();
					this._名称与规格 = value;
					this.SendPropertyChanged("名称与规格");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位", DbType="NVarChar(6)")]
		public string 单位
		{
			get
			{
				return this._单位;
			}
			set
			{
				if ((this._单位 != value))
				{
					this.SendPropertyChanging();
					this._单位 = value;
					this.SendPropertyChanged("单位");
				}
			}
		}
		
		/// <summary>
		/// 单价 is nullable Money. Each line has its own 单价 column, and this class does not update
		/// any line.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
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

	/// <summary>
	/// Maps dbo.收料 detail lines. The key is the pair 单ID and 序号, while ID is a server IDENTITY
	/// outside the key that AutoSync.Always re-reads after both insert and update.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.收料")]
	public class 收料 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// _ID is 0 on a new line until the insert runs. It plays no part in how LINQ to SQL
		/// identifies the line.
		/// </summary>
		private int _ID;
		
		private int _单ID;
		
		/// <summary>
		/// _序号 is a short for SmallInt, wider than the byte 序号 of 流程 and 签批, so lines within one
		/// 单ID can be numbered up to 32767.
		/// </summary>
		private short _序号;
		
		private System.Nullable<int> _材料ID;
		
		private string _材料编号;
		
		private string _名称与规格;
		
		private string _单位;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _合价;
		
		private string _备注;
		
		public 收料()
		{
		}
		
		/// <summary>
		/// IsDbGenerated without IsPrimaryKey means ID is left out of the INSERT and read back
		/// afterwards, while lookups, updates and deletes go by 单ID and 序号.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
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
		
		/// <summary>
		/// 单ID and 序号 together form the primary key. Two lines with the same pair collide in the
		/// DataContext and in the table, and changing either on a tracked line is refused, so
		/// moving a line means deleting it and inserting it again.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		/// <summary>
		/// 材料ID is a nullable Int matching 材料.ID. 材料编号, 名称与规格 and 单位 below have 材料's widths and are
		/// set independently.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_材料ID", DbType="Int")]
		public System.Nullable<int> 材料ID
		{
			get
			{
				return this._材料ID;
			}
			set
			{
				if ((this._材料ID != value))
				{
					this.SendPropertyChanging();
					this._材料ID = value;
					this.SendPropertyChanged("材料ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_材料编号", DbType="VarChar(10)")]
		public string 材料编号
		{
			get
			{
				return this._材料编号;
			}
			set
			{
				if ((this._材料编号 != value))
				{
					this.SendPropertyChanging();
					this._材料编号 = value;
					this.SendPropertyChanged("材料编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称与规格", DbType="NVarChar(80)")]
		public string 名称与规格
		{
			get
			{
				return this._名称与规格;
			}
			set
			{
				if ((this._名称与规格 != value))
				{
					this.SendPropertyChanging();
					this._名称与规格 = value;
					this.SendPropertyChanged("名称与规格");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位", DbType="NVarChar(6)")]
		public string 单位
		{
			get
			{
				return this._单位;
			}
			set
			{
				if ((this._单位 != value))
				{
					this.SendPropertyChanging();
					this._单位 = value;
					this.SendPropertyChanged("单位");
				}
			}
		}
		
		/// <summary>
		/// 数量 uses Money, so quantities keep four decimal places, like the prices.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
				}
			}
		}
		
		/// <summary>
		/// 合价 is stored, not computed: with 数量 3 and 单价 2.5 it holds 7.5 only if the caller writes
		/// that value.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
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

	/// <summary>
	/// Maps dbo.发料, with the same columns, types and composite key as 收料 but its own table and
	/// IDENTITY.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.发料")]
	public class 发料 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private int _单ID;
		
		private short _序号;
		
		private System.Nullable<int> _材料ID;
		
		private string _材料编号;
		
		private string _名称与规格;
		
		private string _单位;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _合价;
		
		private string _备注;
		
		public 发料()
		{
		}
		
		/// <summary>
		/// AutoSync.Always refreshes ID after updates as well as inserts. The IDENTITY value does
		/// not change on update, so the refresh reads back the same number.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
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
		
		/// <summary>
		/// 单ID with 序号 forms the key. A 发料 line with 单ID 5 and 序号 1 and a 收料 line with the same
		/// pair live in different tables and do not clash.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_材料ID", DbType="Int")]
		public System.Nullable<int> 材料ID
		{
			get
			{
				return this._材料ID;
			}
			set
			{
				if ((this._材料ID != value))
				{
					this.SendPropertyChanging();
					this._材料ID = value;
					this.SendPropertyChanged("材料ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_材料编号", DbType="VarChar(10)")]
		public string 材料编号
		{
			get
			{
				return this._材料编号;
			}
			set
			{
				if ((this._材料编号 != value))
				{
					this.SendPropertyChanging();
					this._材料编号 = value;
					this.SendPropertyChanged("材料编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称与规格", DbType="NVarChar(80)")]
		public string 名称与规格
		{
			get
			{
				return this._名称与规格;
			}
			set
			{
				if ((this._名称与规格 != value))
				{
					this.SendPropertyChanging();
					this._名称与规格 = value;
					this.SendPropertyChanged("名称与规格");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位", DbType="NVarChar(6)")]
		public string 单位
		{
			get
			{
				return this._单位;
			}
			set
			{
				if ((this._单位 != value))
				{
					this.SendPropertyChanging();
					this._单位 = value;
					this.SendPropertyChanged("单位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
				}
			}
		}
		
		/// <summary>
		/// 合价 is stored nullable Money. Code that sums the lines of one 单ID has to decide how to
		/// count a null 合价.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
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

	/// <summary>
	/// Maps dbo.单细: detail lines keyed by 单ID and 序号, like 收料, but holding a 资源编号 and a 成本项 instead
	/// of material columns.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.单细")]
	public class 单细 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private int _单ID;
		
		private short _序号;
		
		private string _资源编号;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _合价;
		
		private string _成本项;
		
		private string _备注;
		
		public 单细()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		/// <summary>
		/// 序号 is part of the key. Nothing here numbers lines, so the caller assigns each value and
		/// keeps it unique within its 单ID.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		/// <summary>
		/// 资源编号 is a nullable VarChar(10). No association says which table it refers to.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源编号", DbType="VarChar(10)")]
		public string 资源编号
		{
			get
			{
				return this._资源编号;
			}
			set
			{
				if ((this._资源编号 != value))
				{
					this.SendPropertyChanging();
					this._资源编号 = value;
					this.SendPropertyChanged("资源编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
				}
			}
		}
		
		/// <summary>
		/// 合价 is Money and stored as set; 数量 × 单价 is not computed here.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		/// <summary>
		/// 成本项 is optional and holds up to 20 Unicode characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_成本项", DbType="NVarChar(20)")]
		public string 成本项
		{
			get
			{
				return this._成本项;
			}
			set
			{
				if ((this._成本项 != value))
				{
					this.SendPropertyChanging();
					this._成本项 = value;
					this.SendPropertyChanged("成本项");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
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

	/// <summary>
	/// Maps dbo.结审: detail lines keyed by 单ID and 序号, with a 资源编号 plus 名称与规格 and 单位 of the same
	/// widths as in 材料.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.结审")]
	public class 结审 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private int _单ID;
		
		private short _序号;
		
		private string _资源编号;
		
		private string _名称与规格;
		
		private string _单位;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _合价;
		
		private string _备注;
		
		public 结审()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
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
		
		/// <summary>
		/// 单ID is part of the key and is 0 until set, so inserting two unset lines with the same 序号
		/// fails on the key.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源编号", DbType="VarChar(10)")]
		public string 资源编号
		{
			get
			{
				return this._资源编号;
			}
			set
			{
				if ((this._资源编号 != value))
				{
					this.SendPropertyChanging();
					this._资源编号 = value;
					this.SendPropertyChanged("资源编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称与规格", DbType="NVarChar(80)")]
		public string 名称与规格
		{
			get
			{
				return this._名称与规格;
			}
			set
			{
				if ((this._名称与规格 != value))
				{
					this.SendPropertyChanging();
					this._名称与规格 = value;
					this.SendPropertyChanged("名称与规格");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位", DbType="NVarChar(6)")]
		public string 单位
		{
			get
			{
				return this._单位;
			}
			set
			{
				if ((this._单位 != value))
				{
					this.SendPropertyChanging();
					this._单位 = value;
					this.SendPropertyChanged("单位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
				}
			}
		}
		
		/// <summary>
		/// 合价 is kept as written, so a line whose 数量 is null can still carry any 合价.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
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

	/// <summary>
	/// Maps dbo.付审: detail lines keyed by 单ID and 序号, each with a 项目 text and a Money 金额.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.付审")]
	public class 付审 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private int _单ID;
		
		private short _序号;
		
		private string _项目;
		
		private System.Nullable<decimal> _金额;
		
		private string _备注;
		
		public 付审()
		{
		}
		
		/// <summary>
		/// ID is generated and synced by AutoSync.Always, but it is not the key.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		/// <summary>
		/// 项目 is optional and holds up to 24 Unicode characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_项目", DbType="NVarChar(24)")]
		public string 项目
		{
			get
			{
				return this._项目;
			}
			set
			{
				if ((this._项目 != value))
				{
					this.SendPropertyChanging();
					this._项目 = value;
					this.SendPropertyChanged("项目");
				}
			}
		}
		
		/// <summary>
		/// 金额 is nullable Money. This class totals nothing across lines.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_金额", DbType="Money")]
		public System.Nullable<decimal> 金额
		{
			get
			{
				return this._金额;
			}
			set
			{
				if ((this._金额 != value))
				{
					this.SendPropertyChanging();
					this._金额 = value;
					this.SendPropertyChanged("金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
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
		
		/// <summary>
		/// Protected, so only this class and its subclasses can raise the event; code outside
		/// cannot call it.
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
