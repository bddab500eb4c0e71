/*
 * Holds one row of another LINQ to SQL query result, mapped the same way: each ColumnAttribute's
 * Storage points the mapper at a backing field, and its DbType gives the column type. The setters
 * assign only when the value changes and do nothing else. Several columns share names with
 * QianDanResult but differ in type, so the two classes are not interchangeable.
 */
namespace Emp.Models
{
	public class QianPiResult
	{
		private int _ID;

		private byte _序号;

		private string _岗位;

		/// <summary>
		/// This is a nullable TinyInt, so null means the column was NULL rather than zero.
		/// </summary>
		private byte? _附件;

		private int? _大小;

		private string _评审内容;

		private string _签批意见;

		private string _签字人;

		private string _经办人;

		private string _签字日期;

		private bool _待签;

		private string _动作;

		private string _存档意见;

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
		/// CanBeNull=false marks the column as NOT NULL for the mapper, even though the string
		/// property could hold null.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public byte? 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this._附件 = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public int? 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this._大小 = value;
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
					this._评审内容 = value;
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
		
		/// <summary>
		/// Here 签字日期 is fixed-width Char(16) text, not the DateTime? used by QianDanResult. Values
		/// need parsing before any date arithmetic, and shorter values come back space-padded.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签字日期", DbType="Char(16)")]
		public string 签字日期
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
		
		/// <summary>
		/// Bit NOT NULL maps to a plain bool, unlike the bool? 待签 in QianDanResult. A NULL in the
		/// query result would make materializing the row fail.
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
					this._待签 = value;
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
					this._动作 = value;
				}
			}
		}
		
		/// <summary>
		/// The setter applies no length check. The 255 in DbType is enforced only by the database
		/// column.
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
					this._存档意见 = value;
				}
			}
		}
	}
}
