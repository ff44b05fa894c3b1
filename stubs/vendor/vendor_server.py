#!/usr/bin/env python3
"""Stand-in for the vendor's online shop services that 002 calls (HY_wxxcx, HY_fwh, Wxxcx,
oceanlib, http_fileupload, mdl_wxxcx_khgys): the shop/mini-program server (wsc.ashx), refunds
(wsc_refund.ashx), service-account messages (hysale_modelmessage_send.ashx), the goods catalogue
(splib.ashx) and the picture store (wximg.ashx upload, xcx_img/<name> view).

It listens on 127.0.0.1 only and keeps what it is sent in FOLDER (one JSON file a kind of record,
pictures under FOLDER/img) and answers from it. The shop's orders live in the shop database that
the program itself reads (the tables 微商城_订单总表, 微商城_订单明细表, 微商城_订单进度明细):
give its SQLite file with --db, and the order requests change it there. A member's order, as the
mini-program would send it, is posted with opertype order_newadd ({"order": {column: value},
"goods": [{column: value}]}); a document from the shop's own mini-program with dj_newadd ({"dj": {...},
"goods": [...]}, into 单据待处理导入汇总 / 明细).

Usage: vendor_server.py FOLDER [--db SHOPDB] [--port N] [--tls PEM]   (port 0 or none: any free
port; the base address is printed on the first line; the program's address settings (wsc_http, …)
point at <base>/xcx/wsc.ashx and so on). With --tls (a certificate and its key, as fixed_hosts.sh
writes them) it also answers https on port 443, where the host names that the code fixes lead.
"""
import argparse
import json
import os
import sqlite3
import ssl
import subprocess
import threading
import time
import urllib.parse
from email.parser import BytesParser
from email.policy import HTTP
from http.server import BaseHTTPRequestHandler, HTTPServer

ARGS = None


def now():
    return time.strftime("%Y-%m-%d %H:%M:%S")


def load(name):
    path = os.path.join(ARGS.folder, name + ".json")
    if not os.path.exists(path):
        return []
    with open(path, encoding="utf-8") as f:
        return json.load(f)


def save(name, rows):
    with open(os.path.join(ARGS.folder, name + ".json"), "w", encoding="utf-8") as f:
        json.dump(rows, f, ensure_ascii=False, indent=1)


def append(name, rec):
    rows = load(name)
    rec["id"] = str(max([int(r["id"]) for r in rows] + [0]) + 1)
    rec.setdefault("sendtime", now())
    rec.setdefault("looktime", "")
    rows.append(rec)
    save(name, rows)
    return rec


def ok(**more):
    return dict({"retval": "0", "errmsg": ""}, **more)


def listed(rows, **more):
    return ok(retrecnum=str(len(rows)), datalist=rows, **more)


def fail(msg, retval="2"):
    return {"retval": retval, "errmsg": msg}


# ---- message centre, chat, shop state, vouchers, QR codes -------------------------------------

def msgcent_newadd_rec(q):
    rec = {k: q.get(k, "") for k in ("softid", "msgtype", "sendid", "recid", "msgcontent1", "msgcontent2", "msgcontent3")}
    rec["djbh"] = q.get("djbh") or "msg-%d" % time.time_ns()
    return ok(id=append("msgcent", rec)["id"])


def msgcent_get_list(q):
    rows = [r for r in load("msgcent") if r["softid"] == q.get("softid")]
    if q.get("add_talk_row") == "1":
        rows += [dict(r, msgcontent1=r["msgcontent"], msgcontent2="", msgcontent3="")
                 for r in load("talk") if r["softid"] == q.get("softid")]
    if q.get("recid"):
        rows = [r for r in rows if r["recid"] == q["recid"]]
    if q.get("lookstate") in ("0", "1"):
        rows = [r for r in rows if (r["looktime"] != "") == (q["lookstate"] == "1")]
    rows = [r for r in rows if (q.get("sendtime_start") or "") <= r["sendtime"] <= (q.get("sendtime_end") or "9999")]
    return listed(rows)


def msgcent_set_looktime(q):
    rows = load("msgcent")
    for r in rows:
        if r["softid"] == q.get("softid") and r["djbh"] == q.get("djbh"):
            r["looktime"] = now()
    save("msgcent", rows)
    return ok()


def talk_newadd_rec(q):
    """A chat record, from the shop or a member; the shop database lists who talked (微商城_聊天id)."""
    rec = {k: q.get(k, "") for k in ("softid", "sendid", "recid", "msgtype", "msgcontent", "djbh", "cpbh")}
    if ARGS.db:
        with db() as con:
            con.execute("insert into 微商城_聊天id (softid,sendid,recid) values (?,?,?)", (rec["softid"], rec["sendid"], rec["recid"]))
    return ok(id=append("talk", rec)["id"])


def talk_get_reclist(q):
    """The chat between the shop and member recid: updown 1 the records after curr_id, else the
    twenty before it (all when curr_id is 0). The member's records count as read once listed."""
    rows = load("talk")
    pair = {q.get("sendid"), q.get("recid")}
    chat = [r for r in rows if r["softid"] == q.get("softid") and {r["sendid"], r["recid"]} == pair]
    cur = int(q.get("curr_id") or 0)
    if q.get("updown") == "1":
        chat = [r for r in chat if int(r["id"]) > cur]
    else:
        chat = [r for r in chat if cur == 0 or int(r["id"]) < cur][-20:]
    for r in chat:
        if r["recid"] == q.get("sendid") and not r["looktime"]:
            r["looktime"] = now()
    save("talk", rows)
    ids = [int(r["id"]) for r in chat] or [0]
    return listed(chat, min_id=str(min(ids)), max_id=str(max(ids)))


def talk_get_nolook_recnum(q):
    counts = {}
    for r in load("talk"):
        if r["softid"] == q.get("softid") and r["recid"] == q.get("sendid") and not r["looktime"]:
            counts[r["sendid"]] = counts.get(r["sendid"], 0) + 1
    return listed([{"sendid": k, "no_look_recnum": str(v)} for k, v in counts.items()])


def wsc_enable_stop(q):
    rows = [r for r in load("wsc_state") if r["softid"] != q.get("softid")]
    save("wsc_state", rows + [{"softid": q.get("softid"), "state": q.get("new_state", "0"), "time": now()}])
    return ok(errmsg="微商城已" + ("开启" if q.get("new_state") == "1" else "关闭"))


def wsc_state_ret(q):
    state = [r["state"] for r in load("wsc_state") if r["softid"] == q.get("softid")]
    return {"retval": "1" if state == ["1"] else "0", "errmsg": ""}


def djj_ljhd_lj(q):
    got = [r for r in load("djj") if r["softid"] == q.get("softid") and r["hykh"] == q.get("hykh")
           and r["ljhdmc"] == q.get("ljhdmc")]
    if got and q.get("allowmultlj") != "1":
        return fail("会员已领取过该活动的代金券")
    append("djj", {k: q.get(k, "") for k in ("softid", "hykh", "ljhdmc")})
    return ok()


def creatqrcode(q):
    """The code's text is kept as a record; its picture (drawn by Debian's qrencode) is served at picurl."""
    kind, bh = next((k, q[k]) for k in ("sd_djbh", "cpbh", "sjhdbh") if k in q)
    rec = append("qrcode", {"softid": q.get("softid"), "kind": kind, "bh": bh})
    return ok(picurl="http://127.0.0.1:%d/qrcode/%s" % (ARGS.port, rec["id"]))


# ---- orders: the shop database -----------------------------------------------------------------

def db():
    if not ARGS.db:
        raise LookupError("没有给出商城数据库(--db)")
    con = sqlite3.connect(ARGS.db)
    con.row_factory = sqlite3.Row
    return con


def order_row(con, djbh):
    row = con.execute("select * from 微商城_订单总表 where 单据编号=?", (djbh,)).fetchone()
    if row is None:
        raise LookupError("订单不存在:" + djbh)
    return row


def set_jd(con, q, jd, **cols):
    """Moves the order to stage jd, records the step and tells the member."""
    cols.update({"进度": jd, "进度时间": now()})
    con.execute("update 微商城_订单总表 set %s where 单据编号=?" % ",".join("[%s]=?" % c for c in cols),
                list(cols.values()) + [q["order_djbh"]])
    con.execute("insert into 微商城_订单进度明细 (单据编号,备注,日期,进度,配送公司,配送单号) values (?,?,?,?,?,?)",
                (q["order_djbh"], q.get("remark", ""), now(), jd, q.get("send_gs", ""), q.get("send_dh", "")))
    if q.get("recid"):
        append("msgcent", {"softid": q.get("softid"), "msgtype": "订单", "sendid": q.get("sendid", ""), "recid": q["recid"],
                           "djbh": q["order_djbh"], "msgcontent1": jd, "msgcontent2": q.get("remark", ""), "msgcontent3": ""})


def recount(con, djbh):
    """实收金额 of the order: its goods less the shop's reduction, plus delivery."""
    goods = con.execute("select coalesce(sum(实收金额),0) from 微商城_订单明细表 where 单据编号=?", (djbh,)).fetchone()[0]
    con.execute("update 微商城_订单总表 set 合计金额=?, 实收金额=?-商家减免金额-代金劵减免金额-积分减免金额+配送金额 "
                "where 单据编号=?", (goods, goods, djbh))


def order_newadd(q):
    o = dict(q.get("order", {}))
    o.setdefault("单据编号", "wsc%d" % int(time.time() * 1000))
    o.setdefault("进度", "待发货")
    o.setdefault("下单时间", now())
    goods = q.get("goods", [])
    o["合计数量"] = sum(float(g.get("数量", 0)) for g in goods)
    with db() as con:
        con.execute("insert into 微商城_订单总表 (%s) values (%s)" % (",".join("[%s]" % c for c in o), ",".join("?" * len(o))),
                    list(o.values()))
        for g in goods:
            g = dict(g, 单据编号=o["单据编号"])
            g.setdefault("实收金额", float(g.get("金额小计", 0)) - float(g.get("减免金额", 0)))
            con.execute("insert into 微商城_订单明细表 (%s) values (%s)" % (",".join("[%s]" % c for c in g), ",".join("?" * len(g))),
                        list(g.values()))
        recount(con, o["单据编号"])
    append("msgcent", {"softid": q.get("softid"), "msgtype": "提交新订单", "sendid": o.get("会员卡号", ""), "recid": q.get("softid"),
                       "djbh": "msg-" + o["单据编号"], "msgcontent1": o["单据编号"], "msgcontent2": "", "msgcontent3": ""})
    return ok(djbh=o["单据编号"])


def order_jd(jd):
    def handle(q):
        with db() as con:
            order_row(con, q["order_djbh"])
            cols = {}
            if jd == "已完结":
                cols["销售单号"] = q.get("sale_djbh", "")
            if q.get("send_gs") is not None and jd != "已完结":
                cols.update({"物流公司": q["send_gs"], "物流单号": q.get("send_dh", ""), "发货时间": q.get("send_sj", now())})
            set_jd(con, q, q.get("jdname") or jd, **cols)
        return ok()
    return handle


def order_jd_to_jj(q):
    """Refuses a member's request to cancel or return: the order goes back to its stage before it."""
    with db() as con:
        row = order_row(con, q["order_djbh"])
        if row["进度"] not in ("申请取消", "申请退货"):
            return fail("订单没有待处理的申请")
        before = con.execute("select 进度 from 微商城_订单进度明细 where 单据编号=? and 进度 not in ('申请取消','申请退货') "
                             "order by id desc", (q["order_djbh"],)).fetchone()
        set_jd(con, q, before[0] if before else "待发货")
    return ok()


def order_qxdd(q):
    with db() as con:
        row = order_row(con, q["order_djbh"])
        jd = "已退货" if row["进度"] in ("已收货", "申请退货") else "已取消"
        set_jd(con, q, jd, 实退金额=float(q.get("tk_je") or 0))
    return ok()


def order_qxdd_all_pt_out_end_rqsj(q):
    with db() as con:
        for row in con.execute("select 单据编号 from 微商城_订单总表 where 进度='拼团中' and 拼团_成团截止时间<?", (now(),)).fetchall():
            set_jd(con, dict(q, order_djbh=row[0], remark="拼团超期未成团"), "已取消")
    return ok()


def order_del(q):
    with db() as con:
        order_row(con, q["order_djbh"])
        for t in ("微商城_订单总表", "微商城_订单明细表", "微商城_订单进度明细"):
            con.execute("delete from %s where 单据编号=?" % t, (q["order_djbh"],))
    return ok()


def order_chg(col, key, total=False):
    def handle(q):
        with db() as con:
            order_row(con, q["order_djbh"])
            con.execute("update 微商城_订单总表 set [%s]=? where 单据编号=?" % col, (q[key], q["order_djbh"]))
            if col == "锁单":
                con.execute("update 微商城_订单总表 set 锁单时间=? where 单据编号=?", (now(), q["order_djbh"]))
            if total:
                recount(con, q["order_djbh"])
        return ok()
    return handle


def order_chg_goods_decmoney(q):
    with db() as con:
        order_row(con, q["order_djbh"])
        n = con.execute("update 微商城_订单明细表 set 减免金额=?, 实收金额=金额小计-? where 单据编号=? and bkid=?",
                        (q["newdecmoney"], q["newdecmoney"], q["order_djbh"], q["cpbh"])).rowcount
        if n == 0:
            return fail("订单中没有该商品")
        recount(con, q["order_djbh"])
    return ok()


def order_chg_address(q):
    """Another delivery or pick-up address: one the member gave before (kept as a record)."""
    want = q.get("shdzid") or q.get("address_id")
    addr = [r for r in load("address") if r["id"] == want]
    if not addr:
        return fail("地址不存在")
    cols = {c: addr[0].get(c, "") for c in ("省", "市", "区", "收件地址", "收件人", "收件电话", "收件手机")}
    with db() as con:
        order_row(con, q["order_djbh"])
        con.execute("update 微商城_订单总表 set %s where 单据编号=?" % ",".join("[%s]=?" % c for c in cols),
                    list(cols.values()) + [q["order_djbh"]])
    return ok()


def dj_newadd(q):
    """A document handed in from the shop's own mini-program (staff or a customer's 自助下单): it waits
    in 单据待处理导入汇总 / 单据待处理导入明细 until the program makes it a document."""
    d = dict(q.get("dj", {}))
    d.setdefault("单据编号", "xcx%d" % time.time_ns())
    d.setdefault("传入时间", now())
    goods = [dict(g, 单据编号=d["单据编号"], 业务类型=d.get("业务类型", "")) for g in q.get("goods", [])]
    d["合计数量"] = sum(float(g.get("数量", 0)) for g in goods)
    d["合计金额"] = sum(float(g.get("金额", 0)) for g in goods)
    d["合计码洋"] = sum(float(g.get("码洋", 0)) for g in goods)
    with db() as con:
        for table, row in [("单据待处理导入汇总", d)] + [("单据待处理导入明细", g) for g in goods]:
            con.execute("insert into %s (%s) values (%s)" % (table, ",".join("[%s]" % c for c in row), ",".join("?" * len(row))),
                        list(row.values()))
    return ok(djbh=d["单据编号"])


def address_newadd(q):
    """A member's address, as the mini-program would send it."""
    return ok(id=append("address", dict(q))["id"])


WSC = {
    "msgcent_newadd_rec": msgcent_newadd_rec, "msgcent_get_list": msgcent_get_list,
    "msgcent_set_looktime": msgcent_set_looktime, "talk_newadd_rec": talk_newadd_rec,
    "talk_get_reclist": talk_get_reclist, "talk_get_nolook_recnum": talk_get_nolook_recnum,
    "wsc_enable_stop": wsc_enable_stop, "wsc_state_ret": wsc_state_ret, "djj_ljhd_lj": djj_ljhd_lj,
    "creatqrcode_sd": creatqrcode, "creatqrcode_goods": creatqrcode, "creatqrcode_sjhdbh": creatqrcode,
    "order_newadd": order_newadd, "address_newadd": address_newadd, "dj_newadd": dj_newadd,
    "order_jd_to_send": order_jd("待收货"), "order_jd_to_already_rec": order_jd("已收货"),
    "order_jd_to_already_end": order_jd("已完结"), "order_jd_to_jj": order_jd_to_jj,
    "order_qxdd": order_qxdd, "order_qxdd_all_pt_out_end_rqsj": order_qxdd_all_pt_out_end_rqsj,
    "order_del": order_del, "order_chg_remark": order_chg("备注", "remark"),
    "order_chg_lock": order_chg("锁单", "lock"), "order_chg_ckname": order_chg("仓库", "newckname"),
    "order_chg_psmoney": order_chg("配送金额", "newpsmoney", True),
    "order_chg_sjdecmoney": order_chg("商家减免金额", "newsjdecmoney", True),
    "order_chg_goods_decmoney": order_chg_goods_decmoney,
    "order_chg_shdz": order_chg_address, "order_chg_ztdz": order_chg_address,
}


# ---- catalogue, refunds, service-account messages, pictures ------------------------------------

def splib(q):
    if q.get("opertype") == "api_libsave":
        rows = [r for r in load("splib") if r["txm"] != q.get("txm")]
        rec = {k: v for k, v in q.items() if k not in ("opertype", "dogser", "libuid", "softtype")}
        rows.append(dict(rec, no=str(len(rows) + 1), id=str(len(rows) + 1)))
        save("splib", rows)
        return ok(retrecnum="1")
    rows = [r for r in load("splib") if r["txm"] == q.get("txm")]
    return listed(rows) if rows else dict(fail("没有该商品", "1"), retrecnum="0")


class Handler(BaseHTTPRequestHandler):
    def log_message(self, *args):
        pass

    def reply(self, body, ctype="application/json; charset=utf-8", status=200):
        if isinstance(body, dict):
            body = json.dumps(body, ensure_ascii=False).encode("utf-8")
        self.send_response(status)
        self.send_header("Content-Type", ctype)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def do_GET(self):
        parts = urllib.parse.unquote(urllib.parse.urlparse(self.path).path).strip("/").split("/")
        if parts[0] == "qrcode":
            rec = [r for r in load("qrcode") if r["id"] == parts[-1]]
            if not rec:
                return self.reply(b"not found", "text/plain", 404)
            text = "%s/%s/%s" % (rec[0]["softid"], rec[0]["kind"], rec[0]["bh"])
            png = subprocess.run(["qrencode", "-o", "-", "-t", "PNG", text], capture_output=True, check=True).stdout
            return self.reply(png, "image/png")
        path = os.path.join(ARGS.folder, "img", os.path.basename(parts[-1]))
        if not os.path.isfile(path):
            return self.reply(b"not found", "text/plain", 404)
        with open(path, "rb") as f:
            self.reply(f.read(), "image/" + (os.path.splitext(path)[1][1:] or "jpeg"))

    def do_POST(self):
        url = urllib.parse.urlparse(self.path)
        name = os.path.basename(url.path).lower()
        if name == "wximg.ashx":
            # .NET posts the file as the form field "file"; Mono's WebClient posts it bare.
            data = self.rfile.read(int(self.headers.get("Content-Length") or 0))
            ctype = self.headers.get("Content-Type", "")
            ext = next((e for m, e in ((b"\x89PNG", ".png"), (b"GIF8", ".gif"), (b"BM", ".bmp")) if data.startswith(m)), ".jpg")
            if ctype.startswith("multipart/"):
                msg = BytesParser(policy=HTTP).parsebytes(b"Content-Type: " + ctype.encode() + b"\r\n\r\n" + data)
                item = next(p for p in msg.iter_parts() if p.get_param("name", header="content-disposition") == "file")
                data, ext = item.get_payload(decode=True), os.path.splitext(item.get_filename() or ext)[1]
            softid = urllib.parse.parse_qs(url.query).get("softid", [""])[0]
            newfn = "%s_%d%s" % (softid, int(time.time() * 1000), ext)
            os.makedirs(os.path.join(ARGS.folder, "img"), exist_ok=True)
            with open(os.path.join(ARGS.folder, "img", newfn), "wb") as f:
                f.write(data)
            return self.reply(ok(newfn=newfn))
        raw = self.rfile.read(int(self.headers.get("Content-Length") or 0)).decode("utf-8")
        q = json.loads(raw) if raw.lstrip().startswith("{") else {k: v[0] for k, v in urllib.parse.parse_qs(raw).items()}
        try:
            if name == "splib.ashx":
                return self.reply(splib(q))
            if name == "wsc_refund.ashx":
                append("refund", dict(q))
                return self.reply(ok())
            if name == "hysale_modelmessage_send.ashx":
                append("modelmessage", dict(q))
                return self.reply(ok())
            handler = WSC.get(q.get("opertype"))
            self.reply(handler(q) if handler else fail("不支持的操作:%s" % q.get("opertype")))
        except (LookupError, sqlite3.Error, ValueError) as ex:
            self.reply(fail(str(ex).strip("'")))


if __name__ == "__main__":
    p = argparse.ArgumentParser()
    p.add_argument("folder")
    p.add_argument("--db")
    p.add_argument("--port", type=int, default=0)
    p.add_argument("--tls")
    ARGS = p.parse_args()
    os.makedirs(ARGS.folder, exist_ok=True)
    if ARGS.tls:
        tls = HTTPServer(("127.0.0.1", 443), Handler)
        context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
        context.load_cert_chain(ARGS.tls)
        tls.socket = context.wrap_socket(tls.socket, server_side=True)
        threading.Thread(target=tls.serve_forever, daemon=True).start()
    server = HTTPServer(("127.0.0.1", ARGS.port), Handler)
    ARGS.port = server.server_port
    print("http://127.0.0.1:%d/" % ARGS.port, flush=True)
    server.serve_forever()
