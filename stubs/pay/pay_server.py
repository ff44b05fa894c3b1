#!/usr/bin/env python3
"""Stand-in for the payment gateways (WeChat Pay barcode payment and Alipay barcode payment) on
127.0.0.1. It keeps the orders it is sent and answers every payment unpaid; only a test's own call,
POST /test/paid with auth_code=<payment code>, marks a payer's code as one that pays.

Run:  python3 stubs/pay/pay_server.py [port]      (port 0 or none: any free port; the address is
printed on the first line), then start the program with POS_PAY_URL=http://127.0.0.1:<port>.

WeChat (XML): /pay/micropay, /pay/orderquery, /secapi/pay/reverse, /payitil/report.
Alipay (form, biz_content JSON): /gateway.do with method alipay.trade.pay.
GET /test/orders lists the orders and their states as JSON.
"""
import json
import sys
import threading
import uuid
import xml.etree.ElementTree as ET
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qs
from xml.sax.saxutils import escape

paid_codes = set()
orders = {}  # out_trade_no -> {"auth_code", "total", "state", "transaction_id"}
lock = threading.Lock()


def to_xml(values):
    return "<xml>" + "".join("<%s>%s</%s>" % (k, escape(str(v)), k) for k, v in values.items()) + "</xml>"


def pay(out_trade_no, auth_code, total):
    """Records the order; it is paid only when a test has set this payer's code paid."""
    order = {"auth_code": auth_code, "total": total, "state": "USERPAYING", "transaction_id": ""}
    if auth_code in paid_codes:
        order["state"] = "SUCCESS"
        order["transaction_id"] = uuid.uuid4().hex[:28]
    orders[out_trade_no] = order
    return order


def wechat(path, req):
    ok = {"return_code": "SUCCESS", "return_msg": "OK"}
    if path == "/payitil/report":
        return ok
    order = orders.get(req.get("out_trade_no", ""))
    if path == "/pay/micropay":
        for key in ("auth_code", "body", "out_trade_no", "total_fee", "sign"):
            if not req.get(key):
                return {"return_code": "FAIL", "return_msg": "缺少参数" + key}
        order = pay(req["out_trade_no"], req["auth_code"], req["total_fee"])
        if order["state"] == "SUCCESS":
            return dict(ok, result_code="SUCCESS", out_trade_no=req["out_trade_no"], total_fee=order["total"],
                        transaction_id=order["transaction_id"], openid="o" + order["auth_code"])
        return dict(ok, result_code="FAIL", err_code="USERPAYING", err_code_des="需要用户输入支付密码")
    if order is None:
        return dict(ok, result_code="FAIL", err_code="ORDERNOTEXIST", err_code_des="此交易订单号不存在")
    if path == "/pay/orderquery":
        if order["state"] == "USERPAYING":
            order["state"] = "NOTPAY"
        reply = dict(ok, result_code="SUCCESS", out_trade_no=req["out_trade_no"], trade_state=order["state"],
                     trade_state_desc={"SUCCESS": "支付成功", "NOTPAY": "订单未支付", "REVOKED": "已撤销"}[order["state"]])
        if order["state"] == "SUCCESS":
            reply.update(transaction_id=order["transaction_id"], openid="o" + order["auth_code"])
        return reply
    if path == "/secapi/pay/reverse":
        if order["state"] != "SUCCESS":
            order["state"] = "REVOKED"
        return dict(ok, result_code="SUCCESS", recall="N")
    return None


def alipay(form):
    if form.get("method") != "alipay.trade.pay":
        return {"code": "40004", "msg": "Business Failed", "sub_msg": "不支持的接口" + form.get("method", "")}
    biz = json.loads(form.get("biz_content", "{}"))
    if not form.get("app_id") or not biz.get("auth_code") or not biz.get("out_trade_no"):
        return {"code": "40001", "msg": "Missing Required Arguments", "sub_msg": "缺少app_id、auth_code或out_trade_no"}
    order = pay(biz["out_trade_no"], biz["auth_code"], biz.get("total_amount", ""))
    if order["state"] == "SUCCESS":
        return {"code": "10000", "msg": "Success", "trade_no": order["transaction_id"],
                "out_trade_no": biz["out_trade_no"], "total_amount": order["total"]}
    order["state"] = "NOTPAY"
    return {"code": "10003", "msg": "等待用户付款", "sub_msg": "订单未支付"}


class Handler(BaseHTTPRequestHandler):
    def reply(self, status, text, ctype):
        data = text.encode("utf-8")
        self.send_response(status)
        self.send_header("Content-Type", ctype + "; charset=utf-8")
        self.send_header("Content-Length", str(len(data)))
        self.end_headers()
        self.wfile.write(data)

    def do_GET(self):
        if self.path != "/test/orders":
            return self.reply(404, "not found", "text/plain")
        with lock:
            self.reply(200, json.dumps(orders, ensure_ascii=False), "application/json")

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0))).decode("utf-8")
        path = self.path.split("?")[0]
        with lock:
            if path == "/test/paid":
                paid_codes.update(parse_qs(body).get("auth_code", []))
                return self.reply(200, "OK", "text/plain")
            if path == "/gateway.do":
                form = {k: v[0] for k, v in parse_qs(body).items()}
                answer = {"alipay_trade_pay_response": alipay(form)}
                return self.reply(200, json.dumps(answer, ensure_ascii=False), "application/json")
            try:
                req = {child.tag: child.text or "" for child in ET.fromstring(body)}
            except ET.ParseError:
                return self.reply(200, to_xml({"return_code": "FAIL", "return_msg": "XML格式错误"}), "text/xml")
            answer = wechat(path, req)
        if answer is None:
            return self.reply(404, "not found", "text/plain")
        self.reply(200, to_xml(answer), "text/xml")

    def log_message(self, *args):
        pass


if __name__ == "__main__":
    server = ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1]) if len(sys.argv) > 1 else 0), Handler)
    print("http://127.0.0.1:%d" % server.server_address[1], flush=True)
    server.serve_forever()
