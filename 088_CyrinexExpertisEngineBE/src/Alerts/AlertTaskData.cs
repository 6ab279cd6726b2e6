/*
 * Holds one queued alert run: the entity, the changed rows, the trigger, the database ID and the
 * session token's Clone.
 */
#pragma warning disable 1591

using System;
using System.Data;

namespace Cyrinex.Expertis.Engine.BE.Alerts
{
  internal class AlertTaskData
  {
    public string Entity { get; private set; }
    public DataTable Data { get; private set; }
    public AlertTrigger Trigger { get; private set; }
    public Guid Database { get; private set; }
    public TokenInfo TokenInfo { get; private set; }

    public AlertTaskData(string entity, DataTable data, Guid database, AlertTrigger trigger, TokenInfo tokenInfo)
    {
      Entity = entity;
      Data = data;
      Database = database;
      Trigger = trigger;
      // A null tokenInfo throws NullReferenceException here.
      this.TokenInfo = tokenInfo.Clone();
    }
  }
}

#pragma warning restore 1591
