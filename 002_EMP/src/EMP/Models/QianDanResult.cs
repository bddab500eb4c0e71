/*
 * Holds one row of a LINQ to SQL query result as a plain data holder. Each property's
 * ColumnAttribute names its backing field through Storage, so the mapper writes those fields
 * directly when it materializes a row, and DbType records the SQL column type the C# type must
 * match. The setters assign only when the value differs and raise no notifications, so setting a
 * property affects nothing beyond its field. The class declares no table mapping, keys or
 * relationships.
 */
namespace Emp.Models
{
	public class QianDanResult
	{
		private int _ID;
		
		private int _单ID;
		
		private byte _序号;
		
		private string _待签时间;
		
		private string _日期;
		
		private string _编号;
		
		private decimal? _合价;
		
		private string _岗位;
		
		private string _签批意见;
		
		private string _签字人;
		
		private global::System.Nullable<global::System.DateTime> _签字日期;
		
		private string _经办人;
		
		private string _部门;
		
		private string _工程简称;
		
		private string _分子简称;
		
		private short _工作;
		
		private string _工作名称;
		
		private bool? _待签;
		
		private bool? _流转;

		/// <summary>
		/// Every property follows this pattern: NOT NULL columns map to non-nullable value types,
		/// and nullable columns map to Nullable&lt;T&gt; or string. If a NULL arrives for a
		/// non-nullable type, materializing the row fails.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", DbType="Int NOT NULL")]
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
					this._ID = value;
				}
			}
		}
		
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
					this._单ID = value;
				}
			}
		}
		
		/// <summary>
		/// TinyInt is unsigned in SQL Server, which matches byte's range of 0 to 255.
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
					this._序号 = value;
				}
			}
		}
		
		/// <summary>
		/// Char is fixed-width, so SQL Server returns values shorter than 19 characters padded with
		/// trailing spaces. Equality checks against this string see that padding.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签时间", DbType="Char(19)")]
		public string 待签时间
		{
			get
			{
				return this._待签时间;
			}
			set
			{
				if ((this._待签时间 != value))
				{
					this._待签时间 = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="Char(16)")]
		public string 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this._日期 = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(20)")]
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
					this._编号 = value;
				}
			}
		}
		
		/// <summary>
		/// Money maps to decimal?, so a NULL column stays distinct from a zero amount.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public decimal? 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this._合价 = value;
				}
			}
		}
		
		/// <summary>
		/// CanBeNull=false tells the mapper that the column is NOT NULL, even though a string can
		/// itself hold null.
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
					this._岗位 = value;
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
					this._签批意见 = value;
				}
			}
		}
		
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
					this._签字人 = value;
				}
			}
		}
		
		/// <summary>
		/// Unlike the Char columns above, this column is a real DateTime and arrives as DateTime?,
		/// which is null when the column is NULL.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签字日期", DbType="DateTime")]
		public global::System.Nullable<global::System.DateTime> 签字日期
		{
			get
			{
				return this._签字日期;
			}
			set
			{
				if ((this._签字日期 != value))
				{
					this._签字日期 = value;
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
					this._经办人 = value;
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
					this._部门 = value;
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
					this._工程简称 = value;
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
					this._分子简称 = value;
				}
			}
		}
		
		/// <summary>
		/// SmallInt maps to short, so values are limited to -32768 through 32767.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工作", DbType="SmallInt NOT NULL")]
		public short 工作
		{
			get
			{
				return this._工作;
			}
			set
			{
				if ((this._工作 != value))
				{
					this._工作 = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工作名称", DbType="NVarChar(10)")]
		public string 工作名称
		{
			get
			{
				return this._工作名称;
			}
			set
			{
				if ((this._工作名称 != value))
				{
					this._工作名称 = value;
				}
			}
		}
		
		/// <summary>
		/// A nullable Bit gives three states. Callers must handle null separately from false, for
		/// example by testing == true.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public bool? 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this._待签 = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_流转", DbType="Bit")]
		public bool? 流转
		{
			get
			{
				return this._流转;
			}
			set
			{
				if ((this._流转 != value))
				{
					this._流转 = value;
				}
			}
		}
	}
}
