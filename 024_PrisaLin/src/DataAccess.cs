using System;
using System.Data;
using System.Data.Common;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Data.OracleClient;

namespace PrisaLin
{
	/// <summary>
	/// Data access layer.  Used for generic data access for 
	/// SQL Server, OLE DB, or Oracle
	/// </summary>

	internal class DataAccess
	{
		// These are the various types that are supported by this API.
		// Remember, the variable m_provider that's passed into each method
		// is a enum.  That enum is a system wide enum.  When either the
		// client (C# program that is consuming the data. or Web Service).
		// samples finish initializing m_provider, the wrapper class take
		// that enum and maps it to the right ADO.NET class

		private static Type[] m_connectionTypes = new Type[] { typeof(OleDbConnection), typeof(SqlConnection), typeof(OracleConnection) };
		/// <summary>
		/// Each lookup table is indexed by the integer value of ProviderType, so all four arrays
		/// must list providers in the same order as that enum: OleDb, SqlClient, Oracle.
		/// </summary>
		private static Type[] m_commandTypes = new Type[] { typeof(OleDbCommand), typeof(SqlCommand), typeof(OracleCommand) };
		private static Type[] m_dataAdapterTypes = new Type[] { typeof(OleDbDataAdapter), typeof(SqlDataAdapter), typeof(OracleDataAdapter) };
		private static Type[] m_dataParameterTypes = new Type[] { typeof(OleDbParameter), typeof(SqlParameter), typeof(OracleParameter) };

		/// <summary>
		/// Fixed at construction; every factory method indexes the type tables with it, so a value
		/// outside 0..2 throws IndexOutOfRangeException on first use.
		/// </summary>
		ProviderType m_provider;

		internal DataAccess(ProviderType provider)
		{
			// Take the enum ProviderType and use it to set
			// the type of database access provider we need to support.
			m_provider = provider;
		}

		/// <summary>
		/// Creates an unopened connection with no connection string for the selected provider.
		/// </summary>
		internal IDbConnection CreateConnection()
		{
			// Create the IDbConnection interface implementation suitable for
			// the specified provider
			IDbConnection returnVal = null;

			try
			{
				// Activator wraps a constructor's exception in TargetInvocationException; the
				// catch below unwraps it so callers see the provider's own message.
				returnVal = (IDbConnection)Activator.CreateInstance(m_connectionTypes[(Int32)m_provider]);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				// The provider's exception is kept as InnerException while the message is lifted
				// to the top.
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}

			return returnVal;
		}

		internal IDbConnection CreateConnection(string connectionString)
		{
			// Create the IDbConnection interface implementation suitable for
			// the specified provider
			IDbConnection returnVal = null;

			// The argument array must match a public constructor of the chosen type exactly, or
			// CreateInstance throws MissingMethodException, which this catch does not handle.
			object[] constructorArgs = { connectionString };

			try
			{
				returnVal = (IDbConnection)Activator.CreateInstance(m_connectionTypes[(Int32)m_provider], constructorArgs);
			}

			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}

			return returnVal;
		}

		internal IDbCommand CreateCommand()
		{
			// Create the IDbCommand interface implementation suitable for
			// the specified provider
			IDbCommand returnVal = null;

			try
			{
				// Commands built this way have no connection or transaction; the caller must set
				// both before executing.
				returnVal = (IDbCommand)Activator.CreateInstance(m_commandTypes[(Int32)m_provider]);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}
			return returnVal;
		}

		internal IDbCommand CreateCommand(string cmdText)
		{
			// Create the IDbCommand interface implementation suitable for
			// the specified provider
			IDbCommand returnVal = null;
			object[] constructorArgs = { cmdText };

			try
			{
				returnVal = (IDbCommand)Activator.CreateInstance(m_commandTypes[(Int32)m_provider], constructorArgs);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}

			return returnVal;
		}

		internal IDbCommand CreateCommand(string cmdText, IDbConnection connection)
		{
			// Create the IDbCommand interface implementation suitable for
			// the specified provider
			IDbCommand returnVal = null;
			object[] constructorArgs = { cmdText, connection };

			try
			{
				returnVal = (IDbCommand)Activator.CreateInstance(m_commandTypes[(Int32)m_provider], constructorArgs);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}
			return returnVal;
		}

		internal IDbCommand CreateCommand(string cmdText, IDbConnection connection, IDbTransaction transaction)
		{
			// Create the IDbCommand interface implementation suitable for
			// the specified provider
			IDbCommand returnVal = null;
			// All three provider command classes expose a (text, connection, transaction)
			// constructor; the runtime types of connection and transaction must belong to the same
			// provider.
			object[] constructorArgs = { cmdText, connection, transaction };

			try
			{
				returnVal = (IDbCommand)Activator.CreateInstance(m_commandTypes[(Int32)m_provider], constructorArgs);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}
			return returnVal;
		}

		internal IDbDataAdapter CreateDataAdapter()
		{
			// Create the IDbDataAdapter interface implementation suitable for
			// the specified provider
			IDbDataAdapter returnVal = null;
			try
			{
				returnVal = (IDbDataAdapter)Activator.CreateInstance(m_dataAdapterTypes[(Int32)m_provider]);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}
			return returnVal;
		}

		internal IDbDataAdapter CreateDataAdapter(IDbCommand selectCommand)
		{
			// Create the IDbDataAdapter interface implementation suitable for
			// the specified provider
			IDbDataAdapter returnVal = null;
			// The runtime type of selectCommand must belong to the same provider as m_provider, or
			// no constructor matches.
			object[] constructorArgs = { selectCommand };
			try
			{
				returnVal = (IDbDataAdapter)Activator.CreateInstance(m_dataAdapterTypes[(Int32)m_provider], constructorArgs);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}

			return returnVal;
		}

		internal IDbDataAdapter CreateDataAdapter(string selectCommandText, IDbConnection selectConnection)
		{
			// Create the IDbDataAdapter interface implementation suitable for
			// the specified provider
			IDbDataAdapter returnVal = null;
			object[] constructorArgs = { selectCommandText, selectConnection };
			try
			{
				returnVal = (IDbDataAdapter)Activator.CreateInstance(m_dataAdapterTypes[(Int32)m_provider], constructorArgs);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}

			return returnVal;
		}

		internal IDbDataAdapter CreateDataAdapter(string selectCommandText, string selectConnectionString)
		{
			// Create the IDbDataAdapter interface implementation suitable for
			// the specified provider
			IDbDataAdapter returnVal = null;
			object[] constructorArgs = { selectCommandText, selectConnectionString };
			try
			{
				returnVal = (IDbDataAdapter)Activator.CreateInstance(m_dataAdapterTypes[(Int32)m_provider], constructorArgs);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}
			return returnVal;
		}

		internal IDbDataParameter CreateDataParameter()
		{
			// Create the IDbDataParameter interface implementation suitable for
			// the specified provider
			IDbDataParameter returnVal = null;
			try
			{
				returnVal = (IDbDataParameter)Activator.CreateInstance(m_dataParameterTypes[(Int32)m_provider]);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}

			return returnVal;
		}

		/// <summary>
		/// Direction is left at the provider default, which is input; the parameter type is
		/// inferred by the provider from the runtime type of value.
		/// </summary>
		internal IDbDataParameter CreateDataParameter(string parameterName, object value)
		{
			// Create the IDbDataParameter interface implementation suitable for
			// the specified provider
			// Assuming direction is input.
			IDbDataParameter returnVal = null;
			// A null value can make two-argument constructor overloads ambiguous for some
			// providers, so DBNull.Value is the value to use for nulls.
			object[] constructorArgs = { parameterName, value };
			try
			{
				returnVal = (IDbDataParameter)Activator.CreateInstance(m_dataParameterTypes[(Int32)m_provider], constructorArgs);
			}
			catch (System.Reflection.TargetInvocationException e)
			{
				throw new SystemException(e.InnerException.Message, e.InnerException);
			}

			return returnVal;
		}

		internal IDbDataParameter CreateDataParameter(string parameterName, DbType dataType)
		{
			// Create the IDbDataParameter interface implementation suitable for
			// the specified provider
			// Assuming parameter direction is input.  
			IDbDataParameter returnVal = CreateDataParameter();
			// CreateDataParameter either returns an instance or throws, so this check never fails
			// in practice; it only guards the property sets.
			if (returnVal != null)
			{
				returnVal.ParameterName = parameterName;
				returnVal.DbType = dataType;
			}
			return returnVal;
		}

		internal IDbDataParameter CreateDataParameter(string parameterName, DbType dataType, Int32 size)
		{
			// Create the IDbDataParameter interface implementation suitable for
			// the specified provider
			// Assuming parameter direction is input.
			IDbDataParameter returnVal = CreateDataParameter();
			if (returnVal != null)
			{
				returnVal.ParameterName = parameterName;
				returnVal.DbType = dataType;
				returnVal.Size = size;
			}

			return returnVal;
		}

		/// <summary>
		/// SourceColumn binds the parameter to a DataTable column when the parameter is used by a
		/// data adapter update.
		/// </summary>
		internal IDbDataParameter CreateDataParameter(string parameterName, DbType dataType, Int32 size, string sourceColumn)
		{
			// Create the IDbDataParameter interface implementation suitable for
			// the specified provider
			// Assuming parameter direction is input.

			IDbDataParameter returnVal = CreateDataParameter();
			if (returnVal != null)
			{
				returnVal.ParameterName = parameterName;
				returnVal.DbType = dataType;
				returnVal.Size = size;
				returnVal.SourceColumn = sourceColumn;
			}
			return returnVal;
		}

	}
}
